' Holds three plain data classes that XmlSerializer turns into and out of XML elements, all
' declared under one shared XML type namespace. Each public property reads and writes a private
' backing field, and each setter then calls its class's own RaisePropertyChanged, which raises the
' INotifyPropertyChanged event with the property's name, so an observer sees every assignment.
' Value-type members come in pairs with an XmlIgnore'd Boolean named like the member plus
' "Specified", which decides whether the element is written and records whether it was read. The
' classes share no state and never call each other. transaccionSenasaDTO and transaccionSenasa
' reuse many element names but give some of them different CLR types.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ssenasatest
    
    ''' <summary>
    ''' Serializable lets formatter-based serializers copy the fields, and DebuggerStepThrough makes
    ''' the debugger step over these accessors. XmlType puts the complex type in the given namespace
    ''' instead of the CLR namespace ssenasatest. Because no TypeName is set, the XML type name is
    ''' the class name, so renaming the class changes what the serializer writes and expects.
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
        ''' Every backing field in this class is changed only through its property setter, which is
        ''' what keeps PropertyChanged firing; assigning a field directly from new code inside the
        ''' class would skip the notification.
        ''' </summary>
        Private apellidoNombresField As String
        
        Private cod_productoField As String
        
        Private cuitField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' A Boolean defaults to False, so this field on its own cannot tell an explicit False from
        ''' "never set"; that distinction lives in en_transporteFieldSpecified below.
        ''' </summary>
        Private en_transporteField As Boolean
        
        Private en_transporteFieldSpecified As Boolean
        
        Private f_elaboracionField As String
        
        Private f_operacionField As String
        
        Private f_vtoField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        ''' <summary>
        ''' Long defaults to 0, so a freshly built instance holds 0 here until assigned; whether 0
        ''' is sent depends only on id_eventoFieldSpecified.
        ''' </summary>
        Private id_eventoField As Long
        
        Private id_eventoFieldSpecified As Boolean
        
        Private id_motivo_destruccionField As Long
        
        Private id_motivo_destruccionFieldSpecified As Boolean
        
        Private localidadField As Long
        
        Private localidadFieldSpecified As Boolean
        
        Private motivo_devolucionField As String
        
        Private n_caeField As String
        
        Private n_caiField As String
        
        ''' <summary>
        ''' Decimal keeps the exact decimal digits assigned, unlike a floating-point type, so a
        ''' quantity such as 2.5 is stored without binary rounding before it is written.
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
        ''' Order:=0 makes this the first element in the sequence. Once any member carries an Order,
        ''' XmlSerializer requires one on every serialized member, so a new property needs its own
        ''' distinct Order, and where it falls in the numbering changes the element sequence the
        ''' other side receives. Unqualified form writes the element name with no namespace prefix.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidoNombres() As String
            Get
                Return Me.apellidoNombresField
            End Get
            Set
                ' The field is stored before the event is raised, so a handler that reads
                ' apellidoNombres already sees the new value. There is no equality check:
                ' assigning the same string again still raises the event.
                Me.apellidoNombresField = value
                Me.RaisePropertyChanged("apellidoNombres")
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing string leaves this element out of the output, because the element is not
        ''' marked nullable. An empty string is still written, as an empty element.
        ''' </summary>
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
        
        ''' <summary>
        ''' No check on content or length is made here; whatever string is assigned is serialized as
        ''' it stands.
        ''' </summary>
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
        ''' This element is written only while en_transporteSpecified is True. Setting en_transporte
        ''' = True alone produces no en_transporte element, because the flag still holds its default
        ''' False.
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
        ''' XmlSerializer recognises this name-plus-Specified pattern. On writing, it emits
        ''' en_transporte only when this flag is True. On reading, it sets the flag to True when the
        ''' element was present. XmlIgnore keeps the flag itself out of the XML. The flag raises its
        ''' own change notification, separate from en_transporte.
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
        ''' The date-like elements in this class are plain strings, so no date format is parsed or
        ''' enforced here. transaccionSenasa maps the element of the same name to Date, which the
        ''' serializer reads and writes as xs:dateTime.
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
        
        ''' <summary>
        ''' Like f_elaboracion, this is sent exactly as the caller formatted it;
        ''' confirmacionTransaccionSenasaDTO also types its f_operacion as String.
        ''' </summary>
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
        
        ''' <summary>
        ''' Order:=7 places this after f_operacion; in transaccionSenasa the comparable element is
        ''' named f_vencimiento, so the two classes do not share this element name.
        ''' </summary>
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
        ''' Worked example: id_evento = 7 with id_eventoSpecified still False writes no id_evento
        ''' element at all. After id_eventoSpecified = True, the output contains the element with 7.
        ''' Conversely, setting id_eventoSpecified = True without assigning id_evento sends 0.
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
        
        ''' <summary>
        ''' Callers that build a request must set this together with id_evento. After
        ''' deserialization, False means the element was absent and id_evento is just the default 0.
        ''' </summary>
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
        ''' This is a numeric element with the same optional-value pairing; transaccionSenasa
        ''' carries d_motivo_destruccion as a string instead, so the two classes hold different
        ''' forms of this information.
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
        
        ''' <summary>
        ''' This flag is False by default, so this element is omitted from output until someone sets
        ''' it.
        ''' </summary>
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
        ''' This is Long here but String in transaccionSenasa, so copying a value between the two
        ''' classes needs an explicit conversion.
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
        
        ''' <summary>
        ''' If this flag stays False, localidad is never written, whatever value it holds.
        ''' </summary>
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
        
        ''' <summary>
        ''' This is an optional string element, and the same name appears in transaccionSenasa with
        ''' the same type, so it can be copied across directly.
        ''' </summary>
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
        ''' This is optional through n_cantidadSpecified. A quantity of 0 is written only if the
        ''' flag is True, which is how an explicit zero is told apart from no quantity.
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
        
        ''' <summary>
        ''' When reading, a missing n_cantidad element leaves this False and n_cantidad at 0.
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
        ''' Orders 17 to 22 are a run of optional string elements whose names also appear in
        ''' transaccionSenasa, each with String type in both classes.
        ''' </summary>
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
        
        ''' <summary>
        ''' As with the other string elements, Nothing omits the element, so clearing a value means
        ''' assigning Nothing rather than an empty string.
        ''' </summary>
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
        
        ''' <summary>
        ''' This is the last string in the run of Orders 17 to 22; numero follows it at Order 23.
        ''' </summary>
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
        ''' This is a numeric element that is written only with numeroSpecified set.
        ''' transaccionSenasa repeats the same pair, so numero is Long in both.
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
        
        ''' <summary>
        ''' This gates numero in both directions, like the other Specified flags.
        ''' </summary>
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
        ''' Free text is passed through unchanged, with no length limit applied here.
        ''' </summary>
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
        ''' Order:=25 makes this the last element. It is Long here but String in transaccionSenasa.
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
        
        ''' <summary>
        ''' This is the final Specified flag in this class. Every value-type element in
        ''' transaccionSenasaDTO (en_transporte, id_evento, id_motivo_destruccion, localidad,
        ''' n_cantidad, numero, provincia) has one. No string element has one.
        ''' </summary>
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
        ''' Handlers receive one notification per setter call, including assignments to the
        ''' Specified flags, with this instance as sender and the property name in the event
        ''' arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work on a fresh
        ''' instance. The name passed must match the property name exactly, or listeners filtering
        ''' on that name will not react. Being Protected, it can also be called by subclasses for
        ''' their own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is a small record of three elements in this order: f_operacion as a string, then
    ''' n_cantidad and p_ids_transac as optional numeric values controlled by their Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class confirmacionTransaccionSenasaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private f_operacionField As String
        
        Private n_cantidadField As Decimal
        
        Private n_cantidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' p_ids_transac holds a single Long, so one instance carries one value for it. Like the
        ''' other Long fields, it defaults to 0.
        ''' </summary>
        Private p_ids_transacField As Long
        
        Private p_ids_transacFieldSpecified As Boolean
        
        ''' <summary>
        ''' f_operacion is a string here, as in transaccionSenasaDTO, so no date parsing happens on
        ''' either side of this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property f_operacion() As String
            Get
                Return Me.f_operacionField
            End Get
            Set
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property
        
        ''' <summary>
        ''' Order:=1 places this between f_operacion and p_ids_transac. It is written only when
        ''' n_cantidadSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property n_cantidad() As Decimal
            Get
                Return Me.n_cantidadField
            End Get
            Set
                Me.n_cantidadField = value
                Me.RaisePropertyChanged("n_cantidad")
            End Set
        End Property
        
        ''' <summary>
        ''' This class keeps its own separate flag for n_cantidad. Nothing is shared with
        ''' transaccionSenasaDTO, even though the names match.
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
        ''' Example: with p_ids_transac = 15 but p_ids_transacSpecified False, the output holds only
        ''' f_operacion, plus n_cantidad if its flag is set.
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
        ''' After reading, False here means no p_ids_transac element arrived, so the 0 in
        ''' p_ids_transac should not be taken as a real value.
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
        ''' Each class declares its own event and raiser because there is no common base class, so a
        ''' change to the notification pattern has to be repeated in all three classes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This repeats the behaviour of the raiser in transaccionSenasaDTO and also raises nothing
        ''' when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the widest of the three types, with elements ordered 0 to 35. It adds many d_ string
    ''' elements and the id_transaccion pair, and types four date elements as Date, each with a
    ''' Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class transaccionSenasa
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private apellidoNombresField As String
        
        ''' <summary>
        ''' cantidad is this class's quantity field; its name differs from n_cantidad in the other
        ''' two classes, so mapping code must pair them by hand.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private cantidadFieldSpecified As Boolean
        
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
        ''' Each Date field here is paired with a Specified field, because Date is a value type and
        ''' would otherwise always be written.
        ''' </summary>
        Private f_elaboracionField As Date
        
        Private f_elaboracionFieldSpecified As Boolean
        
        Private f_operacionField As Date
        
        Private f_operacionFieldSpecified As Boolean
        
        Private f_transaccionField As Date
        
        Private f_transaccionFieldSpecified As Boolean
        
        Private f_vencimientoField As Date
        
        Private f_vencimientoFieldSpecified As Boolean
        
        Private id_transaccionField As Long
        
        Private id_transaccionFieldSpecified As Boolean
        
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
        
        Private numeroField As Long
        
        Private numeroFieldSpecified As Boolean
        
        Private observacionesField As String
        
        Private provinciaField As String
        
        ''' <summary>
        ''' The element order here differs from transaccionSenasaDTO: cantidad sits at Order 1, so
        ''' even shared element names appear at different positions.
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
        ''' This is written only when cantidadSpecified is True. When reading, an absent element
        ''' leaves it at 0 with the flag False.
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
        ''' This gates cantidad the same way the n_cantidad flags gate their quantity in the other
        ''' classes.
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
        ''' Orders 4 to 13 are a block of d_ string elements that exist only in this class. Each is
        ''' omitted from output while it is Nothing.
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
        ''' This is a plain string, so whatever text arrives is kept as it is, with no mapping to a
        ''' fixed set of states.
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
        
        ''' <summary>
        ''' This is stored as a string, like the rest of the d_ block; no numeric identifier for it
        ''' is kept in this class.
        ''' </summary>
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
        ''' This is String here, not Boolean as in transaccionSenasaDTO, so it has no Specified
        ''' flag. Nothing omits it, and any text is accepted.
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
        ''' When reading, an absent element leaves this at the default Date value and
        ''' f_elaboracionSpecified False, so check the flag before trusting the date. When writing,
        ''' the date is sent only with the flag set.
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
        ''' This flag is the only way to tell a missing elaboration date from a real one, since the
        ''' Date field always holds some value.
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
        ''' This is the same element name as f_operacion in the DTO classes, but typed as Date here,
        ''' so the serializer expects date-time text in this element.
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
        ''' This date element appears only in this class. Reading it follows the same Specified rule
        ''' as the other dates.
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
        ''' Order:=19 closes the run of four Date elements that runs from Order 16.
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
        
        ''' <summary>
        ''' If this stays False when writing, f_vencimiento is dropped even when it holds a
        ''' meaningful date.
        ''' </summary>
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
        ''' This is an optional Long, written only when id_transaccionSpecified is True, and stays 0
        ''' with the flag False when the element is absent.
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
        ''' This is a second identifier, separate from id_transaccion, with its own Specified flag,
        ''' so either one can be present without the other.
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
        ''' Although it is named like an identifier, this element is typed as String, so it needs no
        ''' Specified flag and is omitted while Nothing.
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
        
        ''' <summary>
        ''' This is String here and Long in transaccionSenasaDTO, so values cannot be assigned
        ''' across the two classes without conversion.
        ''' </summary>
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
        ''' numero is the only member that is a Long with a Specified flag in both transaccionSenasa
        ''' and transaccionSenasaDTO, so it can be copied across directly, together with its flag.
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
        
        ''' <summary>
        ''' Mirrors numeroSpecified in transaccionSenasaDTO; when copying numero, copy this flag
        ''' too, or the value will not be written.
        ''' </summary>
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
        ''' This is an optional free-text element at Order 34, second to last in the sequence.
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
        ''' Order:=35 makes this the final element. As a String it is omitted while Nothing and
        ''' needs no Specified flag.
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
        
        ''' <summary>
        ''' Subscribers here receive change notifications for all 36 serialized properties plus the
        ''' Specified flags.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This follows the same pattern as the other two classes. The property name passed in is
        ''' the only information a handler gets about which member changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
