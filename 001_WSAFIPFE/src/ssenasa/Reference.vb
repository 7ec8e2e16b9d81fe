' Defines the XML-serializable data classes and message wrappers for one SOAP operation,
' saveTransacciones, which sends an array and two strings and returns a result. The request goes
' out as a saveTransacciones message. The reply is read from saveTransaccionesResponse into a
' webServiceResult, which may arrive as one of its two subclasses: one carrying a list of
' transaccionSenasa records, the other adding a page count. Every class that implements
' INotifyPropertyChanged keeps values in private fields behind properties whose setters raise
' PropertyChanged. Value-typed properties are paired with a Specified flag that decides whether
' the element is written and records whether it was read.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ssenasa

    ''' <summary>
    ''' Holds one confirmation record: an operation string, a quantity and a transaction id. XmlType
    ''' places the type itself in the service's XML namespace, while Form Unqualified on each
    ''' element keeps the child elements out of any namespace. Changing either setting stops the XML
    ''' from matching what the service expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class confirmacionTransaccionSenasaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Kept as text, unlike the Date-typed f_operacion of transaccionSenasa, so an assigned
        ''' string is written exactly as given, with no date formatting or parsing. A Nothing value
        ''' leaves the element out.
        ''' </summary>
        Private f_operacionField As String

        ''' <summary>
        ''' A Decimal cannot be Nothing, so whether the element is present is tracked by
        ''' n_cantidadFieldSpecified, not by this value.
        ''' </summary>
        Private n_cantidadField As Decimal

        ''' <summary>
        ''' False on a new object, so no n_cantidad element is written even after n_cantidad is set
        ''' until n_cantidadSpecified is also set to True. When reading, the serializer sets it True
        ''' only if the element was present.
        ''' </summary>
        Private n_cantidadFieldSpecified As Boolean

        Private p_ids_transacField As Long

        Private p_ids_transacFieldSpecified As Boolean

        ''' <summary>
        ''' Order fixes this element's position in the XML sequence. The serializer requires Order
        ''' on either all or none of a class's serialized members, so any property added here needs
        ''' its own Order value as well.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property f_operacion() As String
            Get
                Return Me.f_operacionField
            End Get
            Set
                Me.f_operacionField = value
                ' Raised on every assignment, including when the new value equals the old one, and
                ' also while the serializer fills the object during deserialization, because it
                ' goes through these setters.
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property n_cantidad() As Decimal
            Get
                Return Me.n_cantidadField
            End Get
            Set
                Me.n_cantidadField = value
                ' Example: n_cantidad = 0 with n_cantidadSpecified = True writes an n_cantidad
                ' element with value 0, while the same value with the flag False writes nothing.
                ' The flag is therefore the only way to send an explicit zero rather than an
                ' omission.
                Me.RaisePropertyChanged("n_cantidad")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself off the wire. The serializer still matches the name
        ''' pattern member plus Specified and consults this flag when writing or reading n_cantidad.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property n_cantidadSpecified() As Boolean
            Get
                Return Me.n_cantidadFieldSpecified
            End Get
            Set
                Me.n_cantidadFieldSpecified = value
                Me.RaisePropertyChanged("n_cantidadSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Same rule as n_cantidad: a Long is always present in memory, so p_ids_transacSpecified
        ''' alone decides whether it is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property p_ids_transac() As Long
            Get
                Return Me.p_ids_transacField
            End Get
            Set
                Me.p_ids_transacField = value
                Me.RaisePropertyChanged("p_ids_transac")
            End Set
        End Property

        ''' <summary>
        ''' Must be set to True alongside p_ids_transac; otherwise the id element is dropped and the
        ''' service receives no id at all, not an id of 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property p_ids_transacSpecified() As Boolean
            Get
                Return Me.p_ids_transacFieldSpecified
            End Get
            Set
                Me.p_ids_transacFieldSpecified = value
                Me.RaisePropertyChanged("p_ids_transacSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Each class that implements the interface declares its own event here, while the result
        ''' subclasses further down reuse their base class's event.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Builds a new PropertyChangedEventArgs on every call. RaiseEvent does nothing when no
        ''' handler is attached, so objects that are not bound pay only for that allocation.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Describes one transaction as it appears in a result list, with 36 serialized elements
    ''' numbered by Order from 0 to 35. String members are left out of the XML when Nothing. Every
    ''' Date, Decimal and Long member has a Specified companion that should be checked before its
    ''' value is trusted, because an absent element leaves the value at its type's default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class transaccionSenasa
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private apellidoNombresField As String

        ''' <summary>
        ''' Read as 0 when the cantidad element is missing; cantidadFieldSpecified distinguishes
        ''' that from a real zero quantity.
        ''' </summary>
        Private cantidadField As Decimal

        Private cantidadFieldSpecified As Boolean

        ''' <summary>
        ''' This and the other String fields need no Specified flag, because Nothing itself marks
        ''' absence: it is not written, and it stays Nothing when the element is missing on read.
        ''' </summary>
        Private cod_productoField As String

        Private cuitField As String

        Private d_agente_destinoField As String

        Private d_agente_informadorField As String

        Private d_agente_origenField As String

        Private d_envaseField As String

        Private d_estado_transaccionField As String

        Private d_eventoField As String

        Private d_motivo_destruccionField As String

        Private d_productoField As String

        Private d_tipo_transaccionField As String

        Private d_unidadField As String

        Private direccionField As String

        Private en_transporteField As String

        ''' <summary>
        ''' A Date maps to xs:dateTime by default, so both the time part and the Kind of the value
        ''' affect the text that is written. When the element is missing on read, this stays at
        ''' Date.MinValue.
        ''' </summary>
        Private f_elaboracionField As Date

        Private f_elaboracionFieldSpecified As Boolean

        ''' <summary>
        ''' Typed as Date here, while the confirmation class holds its own f_operacion as a String,
        ''' so values cannot be copied between the two without conversion.
        ''' </summary>
        Private f_operacionField As Date

        Private f_operacionFieldSpecified As Boolean

        Private f_transaccionField As Date

        Private f_transaccionFieldSpecified As Boolean

        Private f_vencimientoField As Date

        Private f_vencimientoFieldSpecified As Boolean

        ''' <summary>
        ''' Reads as 0 whenever the element is absent; only id_transaccionFieldSpecified tells
        ''' whether the service actually sent an id.
        ''' </summary>
        Private id_transaccionField As Long

        Private id_transaccionFieldSpecified As Boolean

        ''' <summary>
        ''' A second Long identifier with its own presence flag, independent of id_transaccionField:
        ''' either can be present without the other.
        ''' </summary>
        Private id_transaccion_globalField As Long

        Private id_transaccion_globalFieldSpecified As Boolean

        Private id_unidadField As String

        Private localidadField As String

        Private motivo_devolucionField As String

        Private n_caeField As String

        Private n_caiField As String

        Private n_loteField As String

        Private n_manifiestoField As String

        Private n_postalField As String

        Private n_remitoField As String

        Private n_serieField As String

        Private n_vale_compraField As String

        ''' <summary>
        ''' Long with a presence flag, handled like the identifiers above.
        ''' </summary>
        Private numeroField As Long

        Private numeroFieldSpecified As Boolean

        Private observacionesField As String

        Private provinciaField As String

        ''' <summary>
        ''' The Order values in this class follow the members' alphabetical order. Inserting a new
        ''' element between existing ones means renumbering every later Order so the sequence stays
        ''' unique and still matches the schema.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidoNombres() As String
            Get
                Return Me.apellidoNombresField
            End Get
            Set
                Me.apellidoNombresField = value
                Me.RaisePropertyChanged("apellidoNombres")
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps the quantity exact, with no binary floating-point rounding on the way in
        ''' or out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
                Me.RaisePropertyChanged("cantidad")
            End Set
        End Property

        ''' <summary>
        ''' Set True by the serializer only when a cantidad element was read; set it yourself before
        ''' sending a quantity, including a zero quantity.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                Me.cantidadFieldSpecified = value
                Me.RaisePropertyChanged("cantidadSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Like every String member here, this is sent and received as plain text, with no trimming
        ''' or validation in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property cod_producto() As String
            Get
                Return Me.cod_productoField
            End Get
            Set
                Me.cod_productoField = value
                Me.RaisePropertyChanged("cod_producto")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property

        ''' <summary>
        ''' The three agent descriptions at Orders 4 to 6 are independent strings, each omitted
        ''' separately when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property d_agente_destino() As String
            Get
                Return Me.d_agente_destinoField
            End Get
            Set
                Me.d_agente_destinoField = value
                Me.RaisePropertyChanged("d_agente_destino")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property d_agente_informador() As String
            Get
                Return Me.d_agente_informadorField
            End Get
            Set
                Me.d_agente_informadorField = value
                Me.RaisePropertyChanged("d_agente_informador")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property d_agente_origen() As String
            Get
                Return Me.d_agente_origenField
            End Get
            Set
                Me.d_agente_origenField = value
                Me.RaisePropertyChanged("d_agente_origen")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property d_envase() As String
            Get
                Return Me.d_envaseField
            End Get
            Set
                Me.d_envaseField = value
                Me.RaisePropertyChanged("d_envase")
            End Set
        End Property

        ''' <summary>
        ''' Free text, as returned by the service; no enumeration or check restricts its values in
        ''' this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property d_estado_transaccion() As String
            Get
                Return Me.d_estado_transaccionField
            End Get
            Set
                Me.d_estado_transaccionField = value
                Me.RaisePropertyChanged("d_estado_transaccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property d_evento() As String
            Get
                Return Me.d_eventoField
            End Get
            Set
                Me.d_eventoField = value
                Me.RaisePropertyChanged("d_evento")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property d_motivo_destruccion() As String
            Get
                Return Me.d_motivo_destruccionField
            End Get
            Set
                Me.d_motivo_destruccionField = value
                Me.RaisePropertyChanged("d_motivo_destruccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property d_producto() As String
            Get
                Return Me.d_productoField
            End Get
            Set
                Me.d_productoField = value
                Me.RaisePropertyChanged("d_producto")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property d_tipo_transaccion() As String
            Get
                Return Me.d_tipo_transaccionField
            End Get
            Set
                Me.d_tipo_transaccionField = value
                Me.RaisePropertyChanged("d_tipo_transaccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property d_unidad() As String
            Get
                Return Me.d_unidadField
            End Get
            Set
                Me.d_unidadField = value
                Me.RaisePropertyChanged("d_unidad")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
                Me.RaisePropertyChanged("direccion")
            End Set
        End Property

        ''' <summary>
        ''' Held as a String rather than a Boolean, so whatever text the service sends is kept
        ''' unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property en_transporte() As String
            Get
                Return Me.en_transporteField
            End Get
            Set
                Me.en_transporteField = value
                Me.RaisePropertyChanged("en_transporte")
            End Set
        End Property

        ''' <summary>
        ''' A missing element leaves this at Date.MinValue with f_elaboracionSpecified False, so
        ''' check the flag instead of comparing against a sentinel date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property f_elaboracion() As Date
            Get
                Return Me.f_elaboracionField
            End Get
            Set
                Me.f_elaboracionField = value
                Me.RaisePropertyChanged("f_elaboracion")
            End Set
        End Property

        ''' <summary>
        ''' Has to be True for f_elaboracion to be written; assigning the date alone does not make
        ''' it appear in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_elaboracionSpecified() As Boolean
            Get
                Return Me.f_elaboracionFieldSpecified
            End Get
            Set
                Me.f_elaboracionFieldSpecified = value
                Me.RaisePropertyChanged("f_elaboracionSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Changing the type of this property to String would change the XML type from dateTime to
        ''' plain text and break reading of dates the service returns.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property f_operacion() As Date
            Get
                Return Me.f_operacionField
            End Get
            Set
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_operacionSpecified() As Boolean
            Get
                Return Me.f_operacionFieldSpecified
            End Get
            Set
                Me.f_operacionFieldSpecified = value
                Me.RaisePropertyChanged("f_operacionSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Same presence rule as the other dates: only f_transaccionSpecified says whether the
        ''' service supplied a value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property f_transaccion() As Date
            Get
                Return Me.f_transaccionField
            End Get
            Set
                Me.f_transaccionField = value
                Me.RaisePropertyChanged("f_transaccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_transaccionSpecified() As Boolean
            Get
                Return Me.f_transaccionFieldSpecified
            End Get
            Set
                Me.f_transaccionFieldSpecified = value
                Me.RaisePropertyChanged("f_transaccionSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Holds a Date.MinValue default when absent, so expiry comparisons need
        ''' f_vencimientoSpecified first, or every missing date looks long past.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property f_vencimiento() As Date
            Get
                Return Me.f_vencimientoField
            End Get
            Set
                Me.f_vencimientoField = value
                Me.RaisePropertyChanged("f_vencimiento")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_vencimientoSpecified() As Boolean
            Get
                Return Me.f_vencimientoFieldSpecified
            End Get
            Set
                Me.f_vencimientoFieldSpecified = value
                Me.RaisePropertyChanged("f_vencimientoSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Example: a response containing id_transaccion 42 leaves id_transaccion = 42 and
        ''' id_transaccionSpecified = True. A response without the element leaves 0 and False, so 0
        ''' alone does not mean the id was zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property id_transaccion() As Long
            Get
                Return Me.id_transaccionField
            End Get
            Set
                Me.id_transaccionField = value
                Me.RaisePropertyChanged("id_transaccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_transaccionSpecified() As Boolean
            Get
                Return Me.id_transaccionFieldSpecified
            End Get
            Set
                Me.id_transaccionFieldSpecified = value
                Me.RaisePropertyChanged("id_transaccionSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Read and written independently of id_transaccion, with its own Specified flag at the
        ''' same Order position pattern.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property id_transaccion_global() As Long
            Get
                Return Me.id_transaccion_globalField
            End Get
            Set
                Me.id_transaccion_globalField = value
                Me.RaisePropertyChanged("id_transaccion_global")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_transaccion_globalSpecified() As Boolean
            Get
                Return Me.id_transaccion_globalFieldSpecified
            End Get
            Set
                Me.id_transaccion_globalFieldSpecified = value
                Me.RaisePropertyChanged("id_transaccion_globalSpecified")
            End Set
        End Property

        ''' <summary>
        ''' A String, not a number, so leading zeros or non-digit text are kept as received.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property id_unidad() As String
            Get
                Return Me.id_unidadField
            End Get
            Set
                Me.id_unidadField = value
                Me.RaisePropertyChanged("id_unidad")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property motivo_devolucion() As String
            Get
                Return Me.motivo_devolucionField
            End Get
            Set
                Me.motivo_devolucionField = value
                Me.RaisePropertyChanged("motivo_devolucion")
            End Set
        End Property

        ''' <summary>
        ''' These n_ prefixed members from Order 25 to 32 are all String, so any numbering they
        ''' carry is kept as text, with no numeric parsing or overflow.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property n_cae() As String
            Get
                Return Me.n_caeField
            End Get
            Set
                Me.n_caeField = value
                Me.RaisePropertyChanged("n_cae")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property n_cai() As String
            Get
                Return Me.n_caiField
            End Get
            Set
                Me.n_caiField = value
                Me.RaisePropertyChanged("n_cai")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property n_lote() As String
            Get
                Return Me.n_loteField
            End Get
            Set
                Me.n_loteField = value
                Me.RaisePropertyChanged("n_lote")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property n_manifiesto() As String
            Get
                Return Me.n_manifiestoField
            End Get
            Set
                Me.n_manifiestoField = value
                Me.RaisePropertyChanged("n_manifiesto")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property n_postal() As String
            Get
                Return Me.n_postalField
            End Get
            Set
                Me.n_postalField = value
                Me.RaisePropertyChanged("n_postal")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property n_remito() As String
            Get
                Return Me.n_remitoField
            End Get
            Set
                Me.n_remitoField = value
                Me.RaisePropertyChanged("n_remito")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property n_serie() As String
            Get
                Return Me.n_serieField
            End Get
            Set
                Me.n_serieField = value
                Me.RaisePropertyChanged("n_serie")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property n_vale_compra() As String
            Get
                Return Me.n_vale_compraField
            End Get
            Set
                Me.n_vale_compraField = value
                Me.RaisePropertyChanged("n_vale_compra")
            End Set
        End Property

        ''' <summary>
        ''' The one Long among the members near the end of the order, so it alone in that range
        ''' needs numeroSpecified checked.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)>  _
        Public Property numero() As Long
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroSpecified() As Boolean
            Get
                Return Me.numeroFieldSpecified
            End Get
            Set
                Me.numeroFieldSpecified = value
                Me.RaisePropertyChanged("numeroSpecified")
            End Set
        End Property

        ''' <summary>
        ''' May hold any length of text; no limit is enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=34)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
                Me.RaisePropertyChanged("observaciones")
            End Set
        End Property

        ''' <summary>
        ''' Last element, at Order 35; a new member added after it would take Order 36.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=35)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Only raises the event; any handler runs synchronously on the thread doing the
        ''' assignment, including the deserializing thread.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Carries one error reported by the service as a code and a description. Both are strings,
    ''' left out of the XML when Nothing, and instances reach callers through
    ''' webServiceResult.errores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class webServiceError
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private c_errorField As String

        Private d_errorField As String

        ''' <summary>
        ''' Text code, so comparisons against it are string comparisons.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property c_error() As String
            Get
                Return Me.c_errorField
            End Get
            Set
                Me.c_errorField = value
                Me.RaisePropertyChanged("c_error")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property d_error() As String
            Get
                Return Me.d_errorField
            End Get
            Set
                Me.d_errorField = value
                Me.RaisePropertyChanged("d_error")
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Base result of a call. The XmlInclude attributes register both subclasses so the serializer
    ''' can read an element marked with xsi:type as either subclass even where only webServiceResult
    ''' is declared, as in saveTransaccionesResponse.return. Without them, such a response is
    ''' rejected with an unrecognized type error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaWS)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaPaginadoWS))>  _
    Public Class webServiceResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private codigoTransaccionField As String

        ''' <summary>
        ''' Stays Nothing when the response has no errores elements; otherwise it is an array built
        ''' only from the elements actually present.
        ''' </summary>
        Private erroresField() As webServiceError

        Private resultadoField As Boolean

        ''' <summary>
        ''' Lets callers tell a reported False apart from a missing resultado element, since both
        ''' leave resultado as False.
        ''' </summary>
        Private resultadoFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigoTransaccion() As String
            Get
                Return Me.codigoTransaccionField
            End Get
            Set
                Me.codigoTransaccionField = value
                Me.RaisePropertyChanged("codigoTransaccion")
            End Set
        End Property

        ''' <summary>
        ''' Because XmlElement sits on an array, each item is written as its own sibling errores
        ''' element, with no wrapping element around them. IsNullable True writes a Nothing item as
        ''' an element marked xsi:nil instead of dropping it. Example: an array of two errors and
        ''' one Nothing yields three errores elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property

        ''' <summary>
        ''' Check resultadoSpecified before treating False as a reported failure.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property resultado() As Boolean
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
                Me.RaisePropertyChanged("resultado")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultadoSpecified() As Boolean
            Get
                Return Me.resultadoFieldSpecified
            End Get
            Set
                Me.resultadoFieldSpecified = value
                Me.RaisePropertyChanged("resultadoSpecified")
            End Set
        End Property

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected so the subclasses below, which declare no event of their own, can raise the
        ''' base event with their own property names, such as list and cantPaginas.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Adds a list of transaccionSenasa records to the base result. Its Order numbering restarts at
    ''' 0 because the serializer writes inherited elements first, so list follows codigoTransaccion,
    ''' errores and resultado. The XmlInclude for the paginated subclass lets a value declared as
    ''' this type be read in that form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaPaginadoWS))>  _
    Public Class resultadoTransaccionSenasaWS
        Inherits webServiceResult

        ''' <summary>
        ''' Nothing when no list elements were received; an empty result therefore needs a Nothing
        ''' check before looping.
        ''' </summary>
        Private listField() As transaccionSenasa

        ''' <summary>
        ''' Serialized like errores: one unwrapped list element per record, with Nothing items
        ''' written as xsi:nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=0)>  _
        Public Property list() As transaccionSenasa()
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
                ' Uses the inherited RaisePropertyChanged, so handlers attached to the base
                ' PropertyChanged event are notified with the name list.
                Me.RaisePropertyChanged("list")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds a page count after the inherited members, giving the element order codigoTransaccion,
    ''' errores, resultado, list, cantPaginas. It carries no page number of its own, only the total.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class resultadoTransaccionSenasaPaginadoWS
        Inherits resultadoTransaccionSenasaWS

        ''' <summary>
        ''' Reads as 0 when the element is missing, which cantPaginasFieldSpecified separates from a
        ''' reported count of zero pages.
        ''' </summary>
        Private cantPaginasField As Long

        Private cantPaginasFieldSpecified As Boolean

        ''' <summary>
        ''' Order 0 is relative to this class only; on the wire the element still comes after list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property

        ''' <summary>
        ''' Check this before using cantPaginas to drive paging, or a missing count looks like zero
        ''' pages.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantPaginasSpecified() As Boolean
            Get
                Return Me.cantPaginasFieldSpecified
            End Get
            Set
                Me.cantPaginasFieldSpecified = value
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request message for the saveTransacciones operation. IsWrapped True places the three body
    ''' members inside one saveTransacciones element in the service namespace, in the order arg0,
    ''' arg1, arg2 given by MessageBodyMember Order. Unlike the data classes above, it exposes plain
    ''' public fields and raises no change notifications.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced), _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransacciones", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)> _
    Public Class saveTransacciones

        ''' <summary>
        ''' Written as one unwrapped arg0 element per array item.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0)> _
        Public arg0() As transaccionSenasaDTO

        ''' <summary>
        ''' Travels after the array. Swapping the values of arg1 and arg2 changes what the service
        ''' receives, since only position and element name identify them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=1)> _
        Public arg1 As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=2)> _
        Public arg2 As String

        ''' <summary>
        ''' A parameterless constructor lets the message be created empty and filled field by field,
        ''' and lets the framework create it when reading.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Stores the arguments as given. The array reference is kept, not copied, so later changes
        ''' to that array before the call is sent appear in the message.
        ''' </summary>
        Public Sub New(ByVal arg0() As transaccionSenasaDTO, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New()
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class

    ''' <summary>
    ''' Reply message. Its single member is declared as webServiceResult but may hold either
    ''' subclass through the XmlInclude attributes on that base class, so callers test its runtime
    ''' type with TypeOf before reading list or cantPaginas.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransaccionesResponse", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class saveTransaccionesResponse

        ''' <summary>
        ''' Brackets are needed because return is a Visual Basic keyword; the XML element is still
        ''' named return.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0)>  _
        Public [return] As webServiceResult

        ''' <summary>
        ''' Required so the reply can be created before its body is read into the return field.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Sets the result directly, for building a reply in code without going through
        ''' deserialization.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class

End Namespace
