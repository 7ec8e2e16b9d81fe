' Defines two data classes that XmlSerializer writes to and reads from XML elements in the
' service's business namespace. Each property has a private backing field, and its setter stores
' the value and then raises PropertyChanged so that data-bound views can refresh. Each Boolean,
' Long or Decimal property has a companion Specified flag, and the serializer reads that flag to
' decide whether the element is written at all. String properties are written only when they are
' not Nothing. The Order numbers fix the sequence in which the elements appear in the XML.
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace vsenasa
    
    ''' <summary>
    ''' One transaction record with twenty-six XML elements, ordered 0 to 25. Every member whose
    ''' name starts with f_ is a String, so no date type or conversion is involved here, and any
    ''' formatting must be applied before the value is assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class transaccionSenasaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The backing fields hold the raw values. Code inside the class that writes them directly
        ''' bypasses the PropertyChanged notification that the properties raise.
        ''' </summary>
        Private apellidoNombresField As String
        
        Private cod_productoField As String
        
        Private cuitField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' Boolean, Long and Decimal values can never be Nothing, so each is paired with a
        ''' FieldSpecified flag. Every flag starts out False, so a newly created object sends none
        ''' of these elements until the flags are set.
        ''' </summary>
        Private en_transporteField As Boolean
        
        Private en_transporteFieldSpecified As Boolean
        
        Private f_elaboracionField As String
        
        Private f_operacionField As String
        
        Private f_vtoField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        ''' <summary>
        ''' id_evento starts at 0. Without its flag, an explicit 0 and a value that was never set
        ''' would look the same on the wire.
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
        ''' Once any member has Order, XmlSerializer requires it on every serialized element and
        ''' refuses the type otherwise. A new property therefore needs its own number, such as 26
        ''' here, and renumbering changes the element order the service receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidoNombres() As String
            Get
                Return Me.apellidoNombresField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads the
                ' property already sees the new value. The event fires on every assignment, even
                ' when the value is unchanged.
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
        ''' en_transporte is written only when en_transporteSpecified is True. Setting en_transporte
        ''' to True by itself leaves the element out, and the receiver sees the field as absent
        ''' rather than True.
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to en_transporte
        ''' through the Specified naming suffix, and when it reads XML it sets the flag True for
        ''' each element it finds.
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
        ''' Example: id_evento = 3 with id_eventoSpecified = True writes an id_evento element
        ''' holding 3. With the flag left False, no element is written even though the property
        ''' still returns 3.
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
        ''' The flag is set independently of the value. Setting it back to False drops the element
        ''' on the next serialization, and id_motivo_destruccion keeps its stored number.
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
        ''' localidad follows the same rule: a Long that is sent only while this flag is True.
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
        ''' XmlSerializer writes the Decimal in XML decimal form with a period as the separator,
        ''' whatever the current culture is, so a quantity of 2.5 always appears as 2.5.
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
        ''' A quantity of 0 is sent only if this flag is True, which is the only way to tell an
        ''' explicit zero from an omitted quantity.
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
        ''' String elements have no flag. Leaving the property as Nothing omits the element, because
        ''' no IsNullable setting is given on the attribute.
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
        ''' numero is the last Long in the class and is gated by numeroSpecified, just like
        ''' id_evento and localidad.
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
        ''' Both the getter and the setter only touch the flag. Setting numero does not set this
        ''' flag, so callers must set both.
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
        ''' provincia holds the highest Order in the class, 25, so its element is written last when
        ''' present.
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
        ''' Like the other Specified flags, it raises PropertyChanged under its own name, so
        ''' bindings can observe the flag separately from the value.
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
        ''' Declared through INotifyPropertyChanged so that binding frameworks can subscribe. No
        ''' handler is required, because RaiseEvent does nothing when none is attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a subclass can raise notifications for its own properties. The name must
        ''' match a property name exactly for bindings to react, which is why each setter passes its
        ''' own name as a literal.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Confirmation record with three elements in the order f_operacion, n_cantidad, p_ids_transac.
    ''' The two value-typed members carry Specified flags, so a new object sends only f_operacion,
    ''' and only if that has been set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class confirmacionTransaccionSenasaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept as a String like the f_ members of transaccionSenasaDTO, so the value goes out
        ''' exactly as assigned.
        ''' </summary>
        Private f_operacionField As String
        
        Private n_cantidadField As Decimal
        
        Private n_cantidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' p_ids_transac holds a single Long, so each confirmation object carries one such value;
        ''' sending several requires several objects.
        ''' </summary>
        Private p_ids_transacField As Long
        
        Private p_ids_transacFieldSpecified As Boolean
        
        ''' <summary>
        ''' Orders 0 to 2 are numbered independently of transaccionSenasaDTO, since each class has
        ''' its own element sequence.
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
        ''' As in the transaction class, the Decimal is written with invariant formatting and only
        ''' when n_cantidadSpecified is True.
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
        ''' Left False by default, so an assigned quantity is silently omitted unless this flag is
        ''' also set.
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
        ''' Example: p_ids_transac = 42 without setting p_ids_transacSpecified produces XML with no
        ''' p_ids_transac element at all.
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
        ''' When a response is read, the serializer sets this flag True only if the element was
        ''' present, so callers can check it before trusting p_ids_transac.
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
        ''' This is a separate event from the one in transaccionSenasaDTO, so subscribing to one
        ''' class does not observe changes in the other.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The same helper as in the transaction class. Each setter calls it after storing the
        ''' value, so handlers always see the updated state.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
