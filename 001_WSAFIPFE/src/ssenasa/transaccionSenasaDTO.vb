' Holds one transaction record as an XML-serializable data object that also reports each property
' change. Each value lives in a private backing field. The matching public property returns it
' and, when set, stores the value and raises PropertyChanged with the property's name. XmlElement
' Order values 0 to 25 fix the element sequence. Each numeric or Boolean value has a companion
' Specified property, hidden from XML, that controls whether the element is written and records
' whether it was present on input; string elements need no flag because Nothing already means
' absent.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Xml.Serialization

Namespace ssenasa
    
    ''' <summary>
    ''' XmlType ties the type to the service's XML namespace while its child elements stay
    ''' unqualified. Serializable also allows runtime formatters that copy fields to persist it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class transaccionSenasaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields are touched only through their properties, so every change made from
        ''' outside goes through a setter and raises PropertyChanged.
        ''' </summary>
        Private apellidoNombresField As String
        
        Private cod_productoField As String
        
        Private cuitField As String
        
        Private direccionField As String
        
        Private en_transporteField As Boolean
        
        ''' <summary>
        ''' Paired with en_transporteField. The serializer writes en_transporte only while this flag
        ''' is True and sets it True when the element is read, so a False value and an absent
        ''' element stay distinguishable.
        ''' </summary>
        Private en_transporteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Dates are held as strings, so the serializer passes them through unchanged and no date
        ''' format is checked on this side.
        ''' </summary>
        Private f_elaboracionField As String
        
        Private f_operacionField As String
        
        Private f_vtoField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        Private id_eventoField As Long
        
        ''' <summary>
        ''' Each Long field below has a flag of this kind, so 0 is a sendable value separate from
        ''' "not given".
        ''' </summary>
        Private id_eventoFieldSpecified As Boolean
        
        Private id_motivo_destruccionField As Long
        
        Private id_motivo_destruccionFieldSpecified As Boolean
        
        Private localidadField As Long
        
        Private localidadFieldSpecified As Boolean
        
        Private motivo_devolucionField As String
        
        Private n_caeField As String
        
        Private n_caiField As String
        
        ''' <summary>
        ''' Decimal keeps fractional quantities exact; its Specified flag follows.
        ''' </summary>
        Private n_cantidadField As Decimal
        
        Private n_cantidadFieldSpecified As Boolean
        
        Private n_loteField As String
        
        Private n_manifiestoField As String
        
        Private n_postalField As String
        
        Private n_remitoField As String
        
        Private n_serieField As String
        
        Private n_vale_compraField As String
        
        Private numeroField As Long
        
        Private numeroFieldSpecified As Boolean
        
        Private observacionesField As String
        
        Private provinciaField As Long
        
        Private provinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Element order 0. Setting the property always raises PropertyChanged, even when the new
        ''' value equals the old one, because no comparison is made first.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cod_producto() As String
            Get
                Return Me.cod_productoField
            End Get
            Set
                Me.cod_productoField = value
                Me.RaisePropertyChanged("cod_producto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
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
        ''' Assigning this Boolean does not touch en_transporteSpecified. A caller must set both, or
        ''' the value is left out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property en_transporte() As Boolean
            Get
                Return Me.en_transporteField
            End Get
            Set
                Me.en_transporteField = value
                Me.RaisePropertyChanged("en_transporte")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer still finds it by its
        ''' name pattern to decide whether en_transporte is emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property en_transporteSpecified() As Boolean
            Get
                Return Me.en_transporteFieldSpecified
            End Get
            Set
                Me.en_transporteFieldSpecified = value
                Me.RaisePropertyChanged("en_transporteSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 5 directly follows en_transporte at Order 4, because the Specified properties take
        ''' no Order number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property f_elaboracion() As String
            Get
                Return Me.f_elaboracionField
            End Get
            Set
                Me.f_elaboracionField = value
                Me.RaisePropertyChanged("f_elaboracion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property f_operacion() As String
            Get
                Return Me.f_operacionField
            End Get
            Set
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property f_vto() As String
            Get
                Return Me.f_vtoField
            End Get
            Set
                Me.f_vtoField = value
                Me.RaisePropertyChanged("f_vto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property gln_destino() As String
            Get
                Return Me.gln_destinoField
            End Get
            Set
                Me.gln_destinoField = value
                Me.RaisePropertyChanged("gln_destino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property gln_origen() As String
            Get
                Return Me.gln_origenField
            End Get
            Set
                Me.gln_origenField = value
                Me.RaisePropertyChanged("gln_origen")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting id_evento to 7 without also setting id_eventoSpecified to True sends no
        ''' id_evento element at all. A reply that lacks the element leaves id_evento at 0 with the
        ''' flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property id_evento() As Long
            Get
                Return Me.id_eventoField
            End Get
            Set
                Me.id_eventoField = value
                Me.RaisePropertyChanged("id_evento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_eventoSpecified() As Boolean
            Get
                Return Me.id_eventoFieldSpecified
            End Get
            Set
                Me.id_eventoFieldSpecified = value
                Me.RaisePropertyChanged("id_eventoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Long with its own Specified flag below; the same write-only-when-flagged rule applies.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property id_motivo_destruccion() As Long
            Get
                Return Me.id_motivo_destruccionField
            End Get
            Set
                Me.id_motivo_destruccionField = value
                Me.RaisePropertyChanged("id_motivo_destruccion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_destruccionSpecified() As Boolean
            Get
                Return Me.id_motivo_destruccionFieldSpecified
            End Get
            Set
                Me.id_motivo_destruccionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_destruccionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Numeric value, not text, and governed by localidadSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property localidad() As Long
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property localidadSpecified() As Boolean
            Get
                Return Me.localidadFieldSpecified
            End Get
            Set
                Me.localidadFieldSpecified = value
                Me.RaisePropertyChanged("localidadSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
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
        ''' String values such as this one appear in the XML whenever they are not Nothing; an empty
        ''' string still produces an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property n_cae() As String
            Get
                Return Me.n_caeField
            End Get
            Set
                Me.n_caeField = value
                Me.RaisePropertyChanged("n_cae")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property n_cai() As String
            Get
                Return Me.n_caiField
            End Get
            Set
                Me.n_caiField = value
                Me.RaisePropertyChanged("n_cai")
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal is written in invariant XML form, so 2.5 is sent as 2.5 whatever the machine's
        ''' culture, and only while n_cantidadSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property n_cantidad() As Decimal
            Get
                Return Me.n_cantidadField
            End Get
            Set
                Me.n_cantidadField = value
                Me.RaisePropertyChanged("n_cantidad")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property n_lote() As String
            Get
                Return Me.n_loteField
            End Get
            Set
                Me.n_loteField = value
                Me.RaisePropertyChanged("n_lote")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property n_manifiesto() As String
            Get
                Return Me.n_manifiestoField
            End Get
            Set
                Me.n_manifiestoField = value
                Me.RaisePropertyChanged("n_manifiesto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property n_postal() As String
            Get
                Return Me.n_postalField
            End Get
            Set
                Me.n_postalField = value
                Me.RaisePropertyChanged("n_postal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property n_remito() As String
            Get
                Return Me.n_remitoField
            End Get
            Set
                Me.n_remitoField = value
                Me.RaisePropertyChanged("n_remito")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property n_serie() As String
            Get
                Return Me.n_serieField
            End Get
            Set
                Me.n_serieField = value
                Me.RaisePropertyChanged("n_serie")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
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
        ''' Numeric, unlike the other n_ fields, which are strings; it needs numeroSpecified set
        ''' before it is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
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
        ''' Last element, at Order 25. Because every element here carries an explicit Order, a new
        ''' element needs one too, since XmlSerializer rejects a sequence that mixes ordered and
        ''' unordered members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property provincia() As Long
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property provinciaSpecified() As Boolean
            Get
                Return Me.provinciaFieldSpecified
            End Get
            Set
                Me.provinciaFieldSpecified = value
                Me.RaisePropertyChanged("provinciaSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Every setter raises this event through RaisePropertyChanged. Handlers run synchronously
        ''' on the setter's thread, including while the serializer fills the object during
        ''' deserialization.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so a fresh object with no
        ''' subscribers raises nothing. The method is Protected so that derived classes can announce
        ''' their own properties the same way.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
