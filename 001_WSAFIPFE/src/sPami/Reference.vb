' Declares two XML data classes, transaccionDTO and agentePlain, which XmlSerializer maps to and
' from elements in the namespace named by their XmlType attributes. Each public property wraps a
' private field and carries an XmlElement Order that fixes its place in the element sequence. Each
' setter raises PropertyChanged through RaisePropertyChanged. In transaccionDTO, every value-typed
' member is paired with an XmlIgnore'd Specified flag that decides whether its element is written
' at all, so callers must set both. agentePlain holds only strings and has no such flags.
Option Strict On
Option Explicit On


Namespace sPami
    
    ''' <summary>
    ''' Holds one transaction record with 24 elements, Order 0 to 23. Ten of them are Long, Boolean
    ''' or Decimal, and each of those has its own Specified flag. The String members need no flag,
    ''' because XmlSerializer leaves out an element whose string is Nothing. SerializableAttribute
    ''' also marks the class for runtime serialization of its fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class transaccionDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields are assigned only by their own property setters in this class, which is
        ''' what ties every change to a PropertyChanged notification.
        ''' </summary>
        Private cod_productoField As String
        
        Private control_duplicidadField As String
        
        Private d_dominio_semiField As String
        
        Private d_dominio_tractorField As String
        
        Private djaiField As String
        
        Private doc_despacho_plazaField As String
        
        Private doc_permiso_embarqueField As String
        
        ''' <summary>
        ''' Dates are kept as plain text, so no format or range check happens before the value is
        ''' serialized.
        ''' </summary>
        Private f_operacionField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        Private gln_transportistaField As String
        
        ''' <summary>
        ''' Long fields default to 0, and 0 is also a possible value. So the separate
        ''' id_eventoFieldSpecified flag, not the number itself, records whether the element is
        ''' sent.
        ''' </summary>
        Private id_eventoField As Long
        
        ''' <summary>
        ''' False on a new object, so id_evento is left out of the XML until id_eventoSpecified is
        ''' set to True.
        ''' </summary>
        Private id_eventoFieldSpecified As Boolean
        
        Private id_paso_fronteraField As Long
        
        Private id_paso_fronteraFieldSpecified As Boolean
        
        Private id_tipo_documentoField As Long
        
        Private id_tipo_documentoFieldSpecified As Boolean
        
        Private id_tipo_documento_operacionField As Long
        
        Private id_tipo_documento_operacionFieldSpecified As Boolean
        
        Private id_tipo_transporteField As Long
        
        Private id_tipo_transporteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Boolean fields default to False. Paired with a Specified flag, the XML can tell an
        ''' explicit false apart from no value at all.
        ''' </summary>
        Private m_calidad_analiticaField As Boolean
        
        Private m_calidad_analiticaFieldSpecified As Boolean
        
        Private m_entrega_parcialField As Boolean
        
        Private m_entrega_parcialFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps the quantity exact. XmlSerializer writes it in invariant form, so 2.5 goes
        ''' out as 2.5 whatever the local culture's decimal separator.
        ''' </summary>
        Private n_cantidadField As Decimal
        
        Private n_cantidadFieldSpecified As Boolean
        
        Private n_cert_impo_expoField As String
        
        ''' <summary>
        ''' Held as a Long, so leading zeros cannot survive: the text 00123 converted into this
        ''' field becomes 123. n_documento_operacion, a String, keeps its text exactly as given.
        ''' </summary>
        Private n_documentoField As Long
        
        Private n_documentoFieldSpecified As Boolean
        
        Private n_documento_operacionField As String
        
        Private n_remitoField As String
        
        Private operacion_excento_djaiField As Boolean
        
        Private operacion_excento_djaiFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unqualified form writes the element without a namespace prefix, and Order:=0 puts it
        ''' first. Every element in the class carries an explicit Order, which XmlSerializer
        ''' requires once any member uses one, so a new property needs the next free number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cod_producto() As String
            Get
                Return Me.cod_productoField
            End Get
            Set
                Me.cod_productoField = value
                ' The literal must match the property name exactly, or listeners that look the
                ' property up by name will miss the change. Renaming a property therefore means
                ' changing this string too. The event fires on every set, even when the new value
                ' equals the old one.
                Me.RaisePropertyChanged("cod_producto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property control_duplicidad() As String
            Get
                Return Me.control_duplicidadField
            End Get
            Set
                Me.control_duplicidadField = value
                Me.RaisePropertyChanged("control_duplicidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property d_dominio_semi() As String
            Get
                Return Me.d_dominio_semiField
            End Get
            Set
                Me.d_dominio_semiField = value
                Me.RaisePropertyChanged("d_dominio_semi")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property d_dominio_tractor() As String
            Get
                Return Me.d_dominio_tractorField
            End Get
            Set
                Me.d_dominio_tractorField = value
                Me.RaisePropertyChanged("d_dominio_tractor")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property djai() As String
            Get
                Return Me.djaiField
            End Get
            Set
                Me.djaiField = value
                Me.RaisePropertyChanged("djai")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property doc_despacho_plaza() As String
            Get
                Return Me.doc_despacho_plazaField
            End Get
            Set
                Me.doc_despacho_plazaField = value
                Me.RaisePropertyChanged("doc_despacho_plaza")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property doc_permiso_embarque() As String
            Get
                Return Me.doc_permiso_embarqueField
            End Get
            Set
                Me.doc_permiso_embarqueField = value
                Me.RaisePropertyChanged("doc_permiso_embarque")
            End Set
        End Property
        
        ''' <summary>
        ''' f_operacion is serialized verbatim as whatever string the caller stores; an empty string
        ''' is written as an empty element, unlike Nothing, which writes no element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property f_operacion() As String
            Get
                Return Me.f_operacionField
            End Get
            Set
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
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
        Public Property gln_transportista() As String
            Get
                Return Me.gln_transportistaField
            End Get
            Set
                Me.gln_transportistaField = value
                Me.RaisePropertyChanged("gln_transportista")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this leaves id_eventoSpecified alone. A caller who sets id_evento to 7 but
        ''' leaves the flag False sends a record with no id_evento element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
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
        ''' XmlIgnore stops this flag from becoming an element of its own. XmlSerializer still finds
        ''' it by its name, id_evento plus Specified. On output it uses the flag to decide whether
        ''' to write id_evento, and on input it sets the flag True when the element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_eventoSpecified() As Boolean
            Get
                Return Me.id_eventoFieldSpecified
            End Get
            Set
                Me.id_eventoFieldSpecified = value
                ' Notifies under the flag's own name, so setting both the value and the flag
                ' raises two separate events.
                Me.RaisePropertyChanged("id_eventoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same value-and-flag pair as id_evento. Order 12 places it directly after
        ''' id_evento in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property id_paso_frontera() As Long
            Get
                Return Me.id_paso_fronteraField
            End Get
            Set
                Me.id_paso_fronteraField = value
                Me.RaisePropertyChanged("id_paso_frontera")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_paso_fronteraSpecified() As Boolean
            Get
                Return Me.id_paso_fronteraFieldSpecified
            End Get
            Set
                Me.id_paso_fronteraFieldSpecified = value
                Me.RaisePropertyChanged("id_paso_fronteraSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' id_tipo_documento and id_tipo_documento_operacion are two independent Long elements,
        ''' each with its own flag; setting one never fills in the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property id_tipo_documento() As Long
            Get
                Return Me.id_tipo_documentoField
            End Get
            Set
                Me.id_tipo_documentoField = value
                Me.RaisePropertyChanged("id_tipo_documento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_tipo_documentoSpecified() As Boolean
            Get
                Return Me.id_tipo_documentoFieldSpecified
            End Get
            Set
                Me.id_tipo_documentoFieldSpecified = value
                Me.RaisePropertyChanged("id_tipo_documentoSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property id_tipo_documento_operacion() As Long
            Get
                Return Me.id_tipo_documento_operacionField
            End Get
            Set
                Me.id_tipo_documento_operacionField = value
                Me.RaisePropertyChanged("id_tipo_documento_operacion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_tipo_documento_operacionSpecified() As Boolean
            Get
                Return Me.id_tipo_documento_operacionFieldSpecified
            End Get
            Set
                Me.id_tipo_documento_operacionFieldSpecified = value
                Me.RaisePropertyChanged("id_tipo_documento_operacionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Still a Long with its own Specified flag; the Long and Boolean properties from id_evento
        ''' through m_entrega_parcial all follow this pattern.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property id_tipo_transporte() As Long
            Get
                Return Me.id_tipo_transporteField
            End Get
            Set
                Me.id_tipo_transporteField = value
                Me.RaisePropertyChanged("id_tipo_transporte")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_tipo_transporteSpecified() As Boolean
            Get
                Return Me.id_tipo_transporteFieldSpecified
            End Get
            Set
                Me.id_tipo_transporteFieldSpecified = value
                Me.RaisePropertyChanged("id_tipo_transporteSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving m_calidad_analiticaSpecified False omits the element even after this is set to
        ''' True, so both must be set for a true value to reach the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property m_calidad_analitica() As Boolean
            Get
                Return Me.m_calidad_analiticaField
            End Get
            Set
                Me.m_calidad_analiticaField = value
                Me.RaisePropertyChanged("m_calidad_analitica")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property m_calidad_analiticaSpecified() As Boolean
            Get
                Return Me.m_calidad_analiticaFieldSpecified
            End Get
            Set
                Me.m_calidad_analiticaFieldSpecified = value
                Me.RaisePropertyChanged("m_calidad_analiticaSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Same Boolean-and-flag pair as m_calidad_analitica, placed at Order 17.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property m_entrega_parcial() As Boolean
            Get
                Return Me.m_entrega_parcialField
            End Get
            Set
                Me.m_entrega_parcialField = value
                Me.RaisePropertyChanged("m_entrega_parcial")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property m_entrega_parcialSpecified() As Boolean
            Get
                Return Me.m_entrega_parcialFieldSpecified
            End Get
            Set
                Me.m_entrega_parcialFieldSpecified = value
                Me.RaisePropertyChanged("m_entrega_parcialSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting n_cantidad to 3 while n_cantidadSpecified is False sends no quantity. Reading a
        ''' record that lacks the element leaves the value at 0 and the flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property n_cert_impo_expo() As String
            Get
                Return Me.n_cert_impo_expoField
            End Get
            Set
                Me.n_cert_impo_expoField = value
                Me.RaisePropertyChanged("n_cert_impo_expo")
            End Set
        End Property
        
        ''' <summary>
        ''' Needs n_documentoSpecified set to True before the number is written; a value of 0 with
        ''' the flag True is sent as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property n_documento() As Long
            Get
                Return Me.n_documentoField
            End Get
            Set
                Me.n_documentoField = value
                Me.RaisePropertyChanged("n_documento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property n_documentoSpecified() As Boolean
            Get
                Return Me.n_documentoFieldSpecified
            End Get
            Set
                Me.n_documentoFieldSpecified = value
                Me.RaisePropertyChanged("n_documentoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' A String, so it needs no Specified flag: Nothing simply omits the element, and any text,
        ''' leading zeros included, is sent as is.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property n_documento_operacion() As String
            Get
                Return Me.n_documento_operacionField
            End Get
            Set
                Me.n_documento_operacionField = value
                Me.RaisePropertyChanged("n_documento_operacion")
            End Set
        End Property
        
        ''' <summary>
        ''' n_remito is also text and is written as stored; no length or format rule is applied on
        ''' this side.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property n_remito() As String
            Get
                Return Me.n_remitoField
            End Get
            Set
                Me.n_remitoField = value
                Me.RaisePropertyChanged("n_remito")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last element, Order 23. With operacion_excento_djaiSpecified True and the
        ''' value False, the record sends false explicitly; with the flag False, it sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property operacion_excento_djai() As Boolean
            Get
                Return Me.operacion_excento_djaiField
            End Get
            Set
                Me.operacion_excento_djaiField = value
                Me.RaisePropertyChanged("operacion_excento_djai")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operacion_excento_djaiSpecified() As Boolean
            Get
                Return Me.operacion_excento_djaiFieldSpecified
            End Get
            Set
                Me.operacion_excento_djaiFieldSpecified = value
                Me.RaisePropertyChanged("operacion_excento_djaiSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by every property setter in this class. With no subscriber, RaiseEvent does
        ''' nothing, so the class works just as well when nothing listens.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise the same event for its own members. Each call
        ''' builds a new PropertyChangedEventArgs, and the sender is always this instance.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes one agent record of 24 string elements, Order 0 to 23. Because every member is a
    ''' String, identifiers such as id_provincia and id_tipo_agente and the three fecha values
    ''' arrive as text. Any conversion to numbers or dates is up to the caller. An element missing
    ''' from the XML leaves its property Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class agentePlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' No Specified flags are needed in this class, because a String field left as Nothing is
        ''' simply omitted when serialized.
        ''' </summary>
        Private codigo_postalField As String
        
        Private cuitField As String
        
        Private departamentoField As String
        
        Private direccionField As String
        
        Private emailField As String
        
        Private entre_calle_1Field As String
        
        Private entre_calle_2Field As String
        
        ''' <summary>
        ''' fecha_alta, fecha_baja and fecha_mod are stored as received text; this class neither
        ''' parses nor checks them.
        ''' </summary>
        Private fecha_altaField As String
        
        Private fecha_bajaField As String
        
        Private fecha_modField As String
        
        Private glnField As String
        
        Private gln_principalField As String
        
        Private id_localidadField As String
        
        ''' <summary>
        ''' Stored as a String rather than a number, so comparing it with numeric identifiers needs
        ''' an explicit conversion by the caller, and text that is not a number will fail that
        ''' conversion.
        ''' </summary>
        Private id_provinciaField As String
        
        Private id_tipo_agenteField As String
        
        Private nombre_localidadField As String
        
        Private nombre_provinciaField As String
        
        Private nombre_tipo_agenteField As String
        
        Private numeroField As String
        
        Private pisoField As String
        
        Private razon_socialField As String
        
        Private razon_social_principalField As String
        
        Private rnpqField As String
        
        Private telefonoField As String
        
        ''' <summary>
        ''' Order:=0 makes codigo_postal the first element. The remaining members continue the
        ''' sequence up to telefono at Order 23.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigo_postal() As String
            Get
                Return Me.codigo_postalField
            End Get
            Set
                Me.codigo_postalField = value
                Me.RaisePropertyChanged("codigo_postal")
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as text, so any separators or leading zeros in the received value are preserved
        ''' exactly.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property departamento() As String
            Get
                Return Me.departamentoField
            End Get
            Set
                Me.departamentoField = value
                Me.RaisePropertyChanged("departamento")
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("email")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property entre_calle_1() As String
            Get
                Return Me.entre_calle_1Field
            End Get
            Set
                Me.entre_calle_1Field = value
                Me.RaisePropertyChanged("entre_calle_1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property entre_calle_2() As String
            Get
                Return Me.entre_calle_2Field
            End Get
            Set
                Me.entre_calle_2Field = value
                Me.RaisePropertyChanged("entre_calle_2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property fecha_alta() As String
            Get
                Return Me.fecha_altaField
            End Get
            Set
                Me.fecha_altaField = value
                Me.RaisePropertyChanged("fecha_alta")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property fecha_baja() As String
            Get
                Return Me.fecha_bajaField
            End Get
            Set
                Me.fecha_bajaField = value
                Me.RaisePropertyChanged("fecha_baja")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property fecha_mod() As String
            Get
                Return Me.fecha_modField
            End Get
            Set
                Me.fecha_modField = value
                Me.RaisePropertyChanged("fecha_mod")
            End Set
        End Property
        
        ''' <summary>
        ''' gln and gln_principal are separate elements; this class stores both side by side and
        ''' does nothing to relate one to the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property gln() As String
            Get
                Return Me.glnField
            End Get
            Set
                Me.glnField = value
                Me.RaisePropertyChanged("gln")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property gln_principal() As String
            Get
                Return Me.gln_principalField
            End Get
            Set
                Me.gln_principalField = value
                Me.RaisePropertyChanged("gln_principal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property id_localidad() As String
            Get
                Return Me.id_localidadField
            End Get
            Set
                Me.id_localidadField = value
                Me.RaisePropertyChanged("id_localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property id_provincia() As String
            Get
                Return Me.id_provinciaField
            End Get
            Set
                Me.id_provinciaField = value
                Me.RaisePropertyChanged("id_provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property id_tipo_agente() As String
            Get
                Return Me.id_tipo_agenteField
            End Get
            Set
                Me.id_tipo_agenteField = value
                Me.RaisePropertyChanged("id_tipo_agente")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property nombre_localidad() As String
            Get
                Return Me.nombre_localidadField
            End Get
            Set
                Me.nombre_localidadField = value
                Me.RaisePropertyChanged("nombre_localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property nombre_provincia() As String
            Get
                Return Me.nombre_provinciaField
            End Get
            Set
                Me.nombre_provinciaField = value
                Me.RaisePropertyChanged("nombre_provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property nombre_tipo_agente() As String
            Get
                Return Me.nombre_tipo_agenteField
            End Get
            Set
                Me.nombre_tipo_agenteField = value
                Me.RaisePropertyChanged("nombre_tipo_agente")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property razon_social() As String
            Get
                Return Me.razon_socialField
            End Get
            Set
                Me.razon_socialField = value
                Me.RaisePropertyChanged("razon_social")
            End Set
        End Property
        
        ''' <summary>
        ''' razon_social_principal is paired with razon_social in the same way as gln_principal with
        ''' gln: two independent strings.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property razon_social_principal() As String
            Get
                Return Me.razon_social_principalField
            End Get
            Set
                Me.razon_social_principalField = value
                Me.RaisePropertyChanged("razon_social_principal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property rnpq() As String
            Get
                Return Me.rnpqField
            End Get
            Set
                Me.rnpqField = value
                Me.RaisePropertyChanged("rnpq")
            End Set
        End Property
        
        ''' <summary>
        ''' The final element, Order 23; adding a member after it means using Order 24.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property telefono() As String
            Get
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
                Me.RaisePropertyChanged("telefono")
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from every setter of this class, each time with the property's own name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Works like the helper in transaccionDTO: one new PropertyChangedEventArgs per set, and
        ''' no event delivered when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
