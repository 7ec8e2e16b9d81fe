' Defines the data classes that XmlSerializer uses to read, and symmetrically write, the XML of
' one remito consultation on a SOAP web service. ConsultarRemitoReturnType is the root. It carries
' a result value, an optional RemitoOutputType and two error arrays. The remito in turn nests a
' receptor, a trip with its legs, goods lines, contingencies and authorization data. The classes
' hold no logic or shared state: the serializer fills and reads their properties, so data moves
' only through those properties. Each optional value-typed element is paired with an XmlIgnore'd
' Specified flag, and that flag must be kept in step with the value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace raAFIPTest
    
    ''' <summary>
    ''' RemitoOutputType reaches this authorization block through datosAutorizacion. No constructor
    ''' is declared, so VB supplies the public parameterless one that XmlSerializer needs to create
    ''' instances while reading. The XmlType namespace places the schema type in the service
    ''' namespace. Serializable also allows the runtime's binary serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoAutorizacionType
        
        ''' <summary>
        ''' Backing store for nroComprobante. It is 0 after construction and is only emitted while
        ''' nroComprobanteFieldSpecified is True.
        ''' </summary>
        Private nroComprobanteField As Long
        
        ''' <summary>
        ''' Presence flag for nroComprobante. A 0 in nroComprobanteField with this flag False means
        ''' the element was absent, not that it was zero.
        ''' </summary>
        Private nroComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' idTipoComprobante has no presence flag, so it is always written, and an instance that
        ''' was never set sends 0.
        ''' </summary>
        Private idTipoComprobanteField As Long
        
        ''' <summary>
        ''' Optional like nroComprobante: whether it is written depends on
        ''' codigoAutorizacionFieldSpecified, not on the value being non-zero.
        ''' </summary>
        Private codigoAutorizacionField As Long
        
        ''' <summary>
        ''' Presence flag for codigoAutorizacion. XmlSerializer sets it to True when the element is
        ''' read.
        ''' </summary>
        Private codigoAutorizacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Date is a value type, so it cannot be Nothing. Absence is expressed only through
        ''' fechaEmisionFieldSpecified.
        ''' </summary>
        Private fechaEmisionField As Date
        
        Private fechaEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' fechaVencimiento has no presence flag, so it is always serialized. An unset value goes
        ''' out as the date part of Date.MinValue rather than being left out.
        ''' </summary>
        Private fechaVencimientoField As Date
        
        ''' <summary>
        ''' Unqualified form writes the element as a plain nroComprobante tag with no namespace
        ''' prefix, even though the enclosing type belongs to the service namespace. The same form
        ''' is used by every element in these classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Long
            Get
                ' Plain accessor with no conversion. The value read here is the one the serializer
                ' stored.
                Return Me.nroComprobanteField
            End Get
            Set
                ' No validation or range check happens on assignment, so negative or out-of-range
                ' values reach the XML unchanged.
                Me.nroComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer recognises the nameSpecified
        ''' pattern and uses the flag both to decide whether nroComprobante is written and to report
        ''' whether it was read. Setting nroComprobante alone is not enough: unless this is also set
        ''' to True, the value is silently dropped on write.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroComprobanteSpecified() As Boolean
            Get
                Return Me.nroComprobanteFieldSpecified
            End Get
            Set
                Me.nroComprobanteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written on every serialization because it has no Specified partner.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idTipoComprobante() As Long
            Get
                Return Me.idTipoComprobanteField
            End Get
            Set
                Me.idTipoComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only serialized when codigoAutorizacionSpecified is True. After a read, check that flag
        ''' before trusting a 0 here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoAutorizacion() As Long
            Get
                Return Me.codigoAutorizacionField
            End Get
            Set
                Me.codigoAutorizacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Companion flag for codigoAutorizacion. It is excluded from the XML and follows the same
        ''' read/write rule as nroComprobanteSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoAutorizacionSpecified() As Boolean
            Get
                Return Me.codigoAutorizacionFieldSpecified
            End Get
            Set
                Me.codigoAutorizacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date maps this to xs:date, so only the calendar day is exchanged. Any time of
        ''' day is discarded on write, and the value comes back at midnight on read.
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
        ''' Must be set to True alongside fechaEmision, or the date is omitted from the output.
        ''' </summary>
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
        ''' Also an xs:date, but it is always written. With no Specified flag, a caller cannot tell
        ''' an absent element from a date that was never assigned.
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
    ''' One contingency reported on a remito. RemitoOutputType holds these in arrayContingencias,
    ''' and each contingency may list lost goods as MercaderiaOrdenCantidadType entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ContingenciaType
        
        ''' <summary>
        ''' tipoContingencia has no presence flag, so it is always written, as 0 if never set.
        ''' </summary>
        Private tipoContingenciaField As Integer
        
        ''' <summary>
        ''' When this is Nothing, no arrayMercaderiaPerdida elements are written. Code reading a
        ''' response should check for Nothing before looping over it.
        ''' </summary>
        Private arrayMercaderiaPerdidaField() As MercaderiaOrdenCantidadType
        
        ''' <summary>
        ''' A string, so Nothing simply omits the element and no Specified flag is needed.
        ''' </summary>
        Private observacionesField As String
        
        ''' <summary>
        ''' Integer code exchanged as is. Its meaning is not interpreted anywhere in these classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoContingencia() As Integer
            Get
                Return Me.tipoContingenciaField
            End Get
            Set
                Me.tipoContingenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A flat array: each entry becomes its own repeated arrayMercaderiaPerdida element
        ''' directly inside the contingency, with no wrapper element. This differs from the
        ''' XmlArray-wrapped lists on RemitoOutputType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arrayMercaderiaPerdida", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayMercaderiaPerdida() As MercaderiaOrdenCantidadType()
            Get
                Return Me.arrayMercaderiaPerdidaField
            End Get
            Set
                ' Stores the caller's array reference as given, so later changes to that array's
                ' elements show up in this object.
                Me.arrayMercaderiaPerdidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when not Nothing. An empty string still produces an empty element.
        ''' </summary>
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
    ''' Pairs an orden number with a Long cantidad, and ContingenciaType uses one entry per
    ''' lost-goods line. Neither member has a presence flag, so unset values are written as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class MercaderiaOrdenCantidadType
        
        ''' <summary>
        ''' Always serialized, defaulting to 0.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' cantidad is Long here while the MercaderiaType quantities are Integer. A value above
        ''' Integer.MaxValue (2147483647) fits here but would overflow if copied into those fields.
        ''' </summary>
        Private cantidadField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long maps to xs:long in the XML, so the full 64-bit range can round-trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidad() As Long
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One goods line of a remito, listed under RemitoOutputType.arrayMercaderias. Among its
    ''' Integer members, orden, cantidadRecibida and cantidadPerdida are optional through Specified
    ''' flags, while anioZafra and cantidadEnviada are always written. The three strings are omitted
    ''' when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class MercaderiaType
        
        ''' <summary>
        ''' Backing store for orden. It is sent only when ordenFieldSpecified is True.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' Presence flag for orden, set by the serializer on read when the element exists.
        ''' </summary>
        Private ordenFieldSpecified As Boolean
        
        ''' <summary>
        ''' No presence flag, so anioZafra is always written, as 0 if unassigned.
        ''' </summary>
        Private anioZafraField As Integer
        
        ''' <summary>
        ''' No presence flag, so cantidadEnviada is always written, unlike the received and lost
        ''' quantities.
        ''' </summary>
        Private cantidadEnviadaField As Integer
        
        ''' <summary>
        ''' Meaningful only while cantidadRecibidaFieldSpecified is True. Otherwise it holds the
        ''' default 0.
        ''' </summary>
        Private cantidadRecibidaField As Integer
        
        ''' <summary>
        ''' Presence flag for cantidadRecibida.
        ''' </summary>
        Private cantidadRecibidaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Meaningful only while cantidadPerdidaFieldSpecified is True.
        ''' </summary>
        Private cantidadPerdidaField As Integer
        
        ''' <summary>
        ''' Presence flag for cantidadPerdida.
        ''' </summary>
        Private cantidadPerdidaFieldSpecified As Boolean
        
        Private tipoProductoField As String
        
        Private unidadMedidaField As String
        
        Private tipoEmbalajeField As String
        
        ''' <summary>
        ''' Optional element. Its presence is governed by ordenSpecified, not by the value.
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
        
        ''' <summary>
        ''' Set to True together with orden when building a MercaderiaType to send. Otherwise the
        ''' orden element is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ordenSpecified() As Boolean
            Get
                Return Me.ordenFieldSpecified
            End Get
            Set
                Me.ordenFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property anioZafra() As Integer
            Get
                Return Me.anioZafraField
            End Get
            Set
                Me.anioZafraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer maps to xs:int, so quantities larger than Integer.MaxValue cannot be represented
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadEnviada() As Integer
            Get
                Return Me.cantidadEnviadaField
            End Get
            Set
                Me.cantidadEnviadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After a read, a 0 here is only a real quantity when cantidadRecibidaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadRecibida() As Integer
            Get
                Return Me.cantidadRecibidaField
            End Get
            Set
                Me.cantidadRecibidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Companion flag for cantidadRecibida, excluded from the XML itself.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadRecibidaSpecified() As Boolean
            Get
                Return Me.cantidadRecibidaFieldSpecified
            End Get
            Set
                Me.cantidadRecibidaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like cantidadRecibida, this is only meaningful with its Specified flag set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadPerdida() As Integer
            Get
                Return Me.cantidadPerdidaField
            End Get
            Set
                Me.cantidadPerdidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Companion flag for cantidadPerdida.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadPerdidaSpecified() As Boolean
            Get
                Return Me.cantidadPerdidaFieldSpecified
            End Get
            Set
                Me.cantidadPerdidaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The three string properties that follow are written only when not Nothing. Their content
        ''' is passed through without checks.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoProducto() As String
            Get
                Return Me.tipoProductoField
            End Get
            Set
                Me.tipoProductoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoEmbalaje() As String
            Get
                Return Me.tipoEmbalajeField
            End Get
            Set
                Me.tipoEmbalajeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The remito as returned by the service. It aggregates scalar identifiers, the receptor, the
    ''' trip, the goods and contingency lists and the authorization block, and
    ''' ConsultarRemitoReturnType.remito points to it. Nested objects that are Nothing are simply
    ''' not written, while value-typed members follow their Specified flags or are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoOutputType
        
        ''' <summary>
        ''' codRemito has no presence flag and is always serialized.
        ''' </summary>
        Private codRemitoField As Long
        
        Private idRequestField As Long
        
        ''' <summary>
        ''' Presence flag for idRequest, so a request id of 0 can be told apart from a missing one.
        ''' </summary>
        Private idRequestFieldSpecified As Boolean
        
        ''' <summary>
        ''' Returned as free text. These classes apply no enumeration or check to it.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' Always written. There is no flag for cuitEmisor.
        ''' </summary>
        Private cuitEmisorField As Long
        
        ''' <summary>
        ''' Optional through esEntregaMostradorFieldSpecified. Its allowed values are defined by
        ''' SiNoSimpleType.
        ''' </summary>
        Private esEntregaMostradorField As SiNoSimpleType
        
        Private esEntregaMostradorFieldSpecified As Boolean
        
        ''' <summary>
        ''' puntoEmision is always written, as 0 when never set.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        ''' <summary>
        ''' Optional. It is only meaningful with cuitTitularMercaderiaFieldSpecified True.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always written, with no presence flag.
        ''' </summary>
        Private tipoTitularMercaderiaField As Integer
        
        ''' <summary>
        ''' Held as a String although its schema type is an integer. See the DataType on
        ''' numeroMaquila.
        ''' </summary>
        Private numeroMaquilaField As String
        
        ''' <summary>
        ''' Optional, paired with cuitProductorContratoFieldSpecified.
        ''' </summary>
        Private cuitProductorContratoField As Long
        
        Private cuitProductorContratoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional, paired with cuitAutorizadoRetirarFieldSpecified.
        ''' </summary>
        Private cuitAutorizadoRetirarField As Long
        
        Private cuitAutorizadoRetirarFieldSpecified As Boolean
        
        ''' <summary>
        ''' When Nothing, the receptor element is absent. Check before reading receptor.Item.
        ''' </summary>
        Private receptorField As ReceptorComplexType
        
        ''' <summary>
        ''' When Nothing, no viaje element is written or was read.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Backing store for the wrapped goods list. It stays Nothing when the response has no
        ''' arrayMercaderias element.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' Backing store for the wrapped contingency list, following the same Nothing rule as
        ''' arrayMercaderiasField.
        ''' </summary>
        Private arrayContingenciasField() As ContingenciaType
        
        ''' <summary>
        ''' The authorization block. It may be Nothing, in which case its numbers and dates are
        ''' unavailable.
        ''' </summary>
        Private datosAutorizacionField As RemitoAutorizacionType
        
        ''' <summary>
        ''' Kept as text, so no numeric parsing or rounding happens when it is read.
        ''' </summary>
        Private importeCotField As String
        
        Private comentariosField As String
        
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
        ''' Optional element, written only when idRequestSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idRequest() As Long
            Get
                Return Me.idRequestField
            End Get
            Set
                Me.idRequestField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idRequestSpecified() As Boolean
            Get
                Return Me.idRequestFieldSpecified
            End Get
            Set
                Me.idRequestFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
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
        ''' Its serialized text comes from SiNoSimpleType. The value is only emitted while
        ''' esEntregaMostradorSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esEntregaMostrador() As SiNoSimpleType
            Get
                Return Me.esEntregaMostradorField
            End Get
            Set
                Me.esEntregaMostradorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True along with esEntregaMostrador, or the element is dropped on write.
        ''' </summary>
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
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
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
        Public Property tipoTitularMercaderia() As Integer
            Get
                Return Me.tipoTitularMercaderiaField
            End Get
            Set
                Me.tipoTitularMercaderiaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType integer maps to xs:integer, which has no size limit, so XmlSerializer holds it
        ''' in a String. The text is expected to be integer digits such as "123" rather than an
        ''' arbitrary label.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property numeroMaquila() As String
            Get
                Return Me.numeroMaquilaField
            End Get
            Set
                Me.numeroMaquilaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitProductorContrato() As Long
            Get
                Return Me.cuitProductorContratoField
            End Get
            Set
                Me.cuitProductorContratoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitProductorContratoSpecified() As Boolean
            Get
                Return Me.cuitProductorContratoFieldSpecified
            End Get
            Set
                Me.cuitProductorContratoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional, governed by cuitAutorizadoRetirarSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAutorizadoRetirar() As Long
            Get
                Return Me.cuitAutorizadoRetirarField
            End Get
            Set
                Me.cuitAutorizadoRetirarField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitAutorizadoRetirarSpecified() As Boolean
            Get
                Return Me.cuitAutorizadoRetirarFieldSpecified
            End Get
            Set
                Me.cuitAutorizadoRetirarFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The receptor carries its national or foreign detail in its Item property, so reaching
        ''' the receptor's data takes a type test on Item.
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
        
        ''' <summary>
        ''' A wrapped list: it is written as an arrayMercaderias element containing one mercaderia
        ''' element per entry. Nothing omits the wrapper, while an empty array writes an empty
        ''' wrapper. IsNullable False means items are never written with xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>  _
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                Return Me.arrayMercaderiasField
            End Get
            Set
                Me.arrayMercaderiasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A wrapped list of contingencia elements under arrayContingencias, with the same
        ''' Nothing-versus-empty behaviour as arrayMercaderias.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("contingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>  _
        Public Property arrayContingencias() As ContingenciaType()
            Get
                Return Me.arrayContingenciasField
            End Get
            Set
                Me.arrayContingenciasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Points to the RemitoAutorizacionType block. Its own Specified flags decide which
        ''' authorization numbers and dates appear.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAutorizacion() As RemitoAutorizacionType
            Get
                Return Me.datosAutorizacionField
            End Get
            Set
                Me.datosAutorizacionField = value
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
        
        ''' <summary>
        ''' Free-text comments, omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comentarios() As String
            Get
                Return Me.comentariosField
            End Get
            Set
                Me.comentariosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Receptor of the remito. cuitPaisReceptor is always written, and Item holds one of the two
    ''' receptor kinds, chosen by the element found in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ReceptorComplexType
        
        ''' <summary>
        ''' Always serialized, since it has no presence flag.
        ''' </summary>
        Private cuitPaisReceptorField As Long
        
        ''' <summary>
        ''' Typed as Object because it can hold either receptor class. On read, its runtime type
        ''' reveals which element was present.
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
        ''' XmlSerializer picks the element name from Item's runtime type: a
        ''' ReceptorNacionalComplexType is written as receptorNacional and a
        ''' ReceptorExtranjeroComplexType as receptorExtranjero. On read, the element name decides
        ''' which class is created. Any other type in Item makes serialization fail with an
        ''' InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("receptorNacional", GetType(ReceptorNacionalComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("receptorExtranjero", GetType(ReceptorExtranjeroComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                ' Returned as Object, so callers should test it with TypeOf before casting. With
                ' Option Strict Off, late-bound member access also compiles but fails at run time
                ' on the wrong type.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Receptor details used when Item of ReceptorComplexType holds the receptorExtranjero choice.
    ''' All its members are strings except cuitDespachante.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ReceptorExtranjeroComplexType
        
        Private denominacionReceptorField As String
        
        Private domicilioReceptorField As String
        
        ''' <summary>
        ''' Long with no presence flag, so cuitDespachante is always written, as 0 if unassigned.
        ''' </summary>
        Private cuitDespachanteField As Long
        
        ''' <summary>
        ''' The four string members are written only when not Nothing.
        ''' </summary>
        Private codigoAduanaField As String
        
        Private numeroFacturaField As String
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroFactura() As String
            Get
                Return Me.numeroFacturaField
            End Get
            Set
                Me.numeroFacturaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Receptor details used for the receptorNacional choice. cuitReceptor is always written, while
    ''' codDomReceptor is optional.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ReceptorNacionalComplexType
        
        ''' <summary>
        ''' Always serialized.
        ''' </summary>
        Private cuitReceptorField As Long
        
        ''' <summary>
        ''' Only meaningful while codDomReceptorFieldSpecified is True.
        ''' </summary>
        Private codDomReceptorField As Integer
        
        Private codDomReceptorFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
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
        
        ''' <summary>
        ''' Set to True with codDomReceptor to send it. After a read, it tells whether the element
        ''' was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomReceptorSpecified() As Boolean
            Get
                Return Me.codDomReceptorFieldSpecified
            End Get
            Set
                Me.codDomReceptorFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The trip of a remito. fechaInicioViaje is always written, kmDistance is optional and tramo
    ''' lists its legs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ViajeType
        
        ''' <summary>
        ''' An xs:date with no presence flag, so it is always written, and only its day part is
        ''' exchanged.
        ''' </summary>
        Private fechaInicioViajeField As Date
        
        ''' <summary>
        ''' Decimal keeps a distance such as 12.5 exact when read from the XML decimal text,
        ''' avoiding binary floating-point rounding.
        ''' </summary>
        Private kmDistanciaField As Decimal
        
        ''' <summary>
        ''' Presence flag for kmDistancia.
        ''' </summary>
        Private kmDistanciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' One entry per leg, in document order. It stays Nothing when no tramo element is present.
        ''' </summary>
        Private tramoField() As TramoComplexType
        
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
        Public Property kmDistancia() As Decimal
            Get
                Return Me.kmDistanciaField
            End Get
            Set
                Me.kmDistanciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must accompany kmDistancia. A distance of 0 with this False means none was given.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kmDistanciaSpecified() As Boolean
            Get
                Return Me.kmDistanciaFieldSpecified
            End Get
            Set
                Me.kmDistanciaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A flat array: each leg is a repeated tramo element directly inside viaje, with no
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("tramo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tramo() As TramoComplexType()
            Get
                Return Me.tramoField
            End Get
            Set
                Me.tramoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One leg of the trip. Item holds a single transport mode, chosen among three element types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class TramoComplexType
        
        ''' <summary>
        ''' Typed as Object so it can carry any of the three mode classes.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The ducto element maps to SiSimpleType, automotor to AutomotorType and ferroviario to
        ''' FerroviarioType. The runtime type of Item selects the element written, and any other
        ''' type makes serialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ducto", GetType(SiSimpleType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("automotor", GetType(AutomotorType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("ferroviario", GetType(FerroviarioType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                ' Callers must inspect the runtime type to know which mode the leg uses.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A road leg. It holds codPaisTransportista, one transporter description in Item, and the
    ''' dominioVehiculo and dominioAcoplado strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class AutomotorType
        
        ''' <summary>
        ''' Always serialized, as 0 if unassigned.
        ''' </summary>
        Private codPaisTransportistaField As Integer
        
        ''' <summary>
        ''' Holds either the foreign or the national transporter class, selected by element name.
        ''' </summary>
        Private itemField As Object
        
        Private dominioVehiculoField As String
        
        Private dominioAcopladoField As String
        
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
        ''' The choice of element name works as in ReceptorComplexType.Item:
        ''' TransporteExtranjeroComplexType gives transporteExtranjero and
        ''' TransporteNacionalComplexType gives transporteNacional.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioVehiculo() As String
            Get
                Return Me.dominioVehiculoField
            End Get
            Set
                Me.dominioVehiculoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when not Nothing, so a leg without this value simply lacks the element.
        ''' </summary>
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
    ''' Transporter details used for the transporteExtranjero choice. Every member is a string, so
    ''' each element is omitted when its value is Nothing and no Specified flags are needed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class TransporteExtranjeroComplexType
        
        Private denomTransportistaField As String
        
        ''' <summary>
        ''' Kept as text, so no numeric format is imposed on idImpositivo.
        ''' </summary>
        Private idImpositivoField As String
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpositivo() As String
            Get
                Return Me.idImpositivoField
            End Get
            Set
                Me.idImpositivoField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Transporter details used for the transporteNacional choice. Both Long members are always
    ''' written, defaulting to 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class TransporteNacionalComplexType
        
        Private cuitTransportistaField As Long
        
        Private cuitConductorField As Long
        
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
    End Class
    
    ''' <summary>
    ''' A rail leg. The two strings are omitted when Nothing, while cuitOperador is always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class FerroviarioType
        
        Private redOperativaField As String
        
        ''' <summary>
        ''' Long with no presence flag, so cuitOperador is always serialized.
        ''' </summary>
        Private cuitOperadorField As Long
        
        Private numeroLocomotoraField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property redOperativa() As String
            Get
                Return Me.redOperativaField
            End Get
            Set
                Me.redOperativaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitOperador() As Long
            Get
                Return Me.cuitOperadorField
            End Get
            Set
                Me.cuitOperadorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroLocomotora() As String
            Get
                Return Me.numeroLocomotoraField
            End Get
            Set
                Me.numeroLocomotoraField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of the consultation response. resultado carries the outcome, remito the remito itself,
    ''' and the two arrays carry error entries of two distinct shapes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarRemitoReturnType
        
        ''' <summary>
        ''' Its serialized form is defined by ResultadoSimpleType.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Nothing when the response holds no remito element, so check it before following it to
        ''' receptor, viaje or the lists.
        ''' </summary>
        Private remitoField As RemitoOutputType
        
        ''' <summary>
        ''' Backing store for the error list. It stays Nothing when the response carries no
        ''' arrayErrores wrapper.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Backing store for the format-error list, kept separate from arrayErroresField because
        ''' its items have a different type.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoOutputType
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A wrapped list: an arrayErrores element containing codigoDescripcion items. Items are
        ''' never written as xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A wrapped list: an arrayErroresFormato element containing codigoDescripcionString items.
        ''' Like arrayErrores, it is Nothing when the wrapper is absent and an empty array when the
        ''' wrapper has no items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
End Namespace
