' Defines four XML-serializable record types for exchange through XmlSerializer: transaccionDTO,
' agentePlain, productoPlain, and sustanciaPlain, which productoPlain holds as an array. Each type
' keeps its data in private backing fields behind properties. Attributes on those properties fix
' the element order, the namespace qualification and which members stay out of the XML. Every
' setter stores the value and then raises PropertyChanged with the property's name, so the same
' objects can drive data binding. Every value-type member of transaccionDTO has a paired Specified
' flag, and callers must set that flag to True for the value to be written at all.
Namespace sPamiTest
    
    ''' <summary>
    ''' A flat record that serializes to 24 child elements with Order 0 through 23. String members
    ''' signal absence by holding Nothing. Long, Boolean and Decimal members cannot be Nothing, so
    ''' each relies on its Specified flag instead. DebuggerStepThrough makes step-into skip these
    ''' accessors, so stepping through code that fills this object does not enter every setter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class transaccionDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' String backing fields start as Nothing. XmlSerializer writes no element for a Nothing
        ''' string, and it leaves the field Nothing when the element is missing on input, so these
        ''' members need no Specified partner.
        ''' </summary>
        Private cod_productoField As String
        
        Private control_duplicidadField As String
        
        Private d_dominio_semiField As String
        
        Private d_dominio_tractorField As String
        
        Private djaiField As String
        
        Private doc_despacho_plazaField As String
        
        Private doc_permiso_embarqueField As String
        
        Private f_operacionField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        Private gln_transportistaField As String
        
        ''' <summary>
        ''' Value-type fields start at zero or False, and that default is a real value rather than
        ''' "absent". Their companion Specified fields are what record whether the element takes
        ''' part in the XML.
        ''' </summary>
        Private id_eventoField As Long
        
        ''' <summary>
        ''' Every Specified flag starts False. A freshly constructed object therefore emits none of
        ''' the numeric or Boolean elements until the caller sets each flag, even after assigning
        ''' the value.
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
        ''' On its own this Boolean cannot distinguish "sent as false" from "not sent", because both
        ''' leave it False after deserialization. Read m_calidad_analiticaSpecified to tell the two
        ''' cases apart.
        ''' </summary>
        Private m_calidad_analiticaField As Boolean
        
        Private m_calidad_analiticaFieldSpecified As Boolean
        
        Private m_entrega_parcialField As Boolean
        
        Private m_entrega_parcialFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps base-10 fractions exact, so a quantity such as 0.1 stays 0.1 rather than
        ''' becoming a binary approximation. XmlSerializer writes it in invariant format, with a dot
        ''' separator regardless of the machine culture.
        ''' </summary>
        Private n_cantidadField As Decimal
        
        Private n_cantidadFieldSpecified As Boolean
        
        Private n_cert_impo_expoField As String
        
        Private n_documentoField As Long
        
        Private n_documentoFieldSpecified As Boolean
        
        Private n_documento_operacionField As String
        
        Private n_remitoField As String
        
        Private operacion_excento_djaiField As Boolean
        
        Private operacion_excento_djaiFieldSpecified As Boolean
        
        ''' <summary>
        ''' Order fixes each element's position in the output sequence. XmlSerializer rejects a type
        ''' where only some serialized members carry Order, so any property added to this class
        ''' needs its own Order value. XmlIgnore members are exempt from that rule. Unqualified Form
        ''' writes the child elements without the XmlType namespace, and a reader must match them by
        ''' their bare names.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cod_producto() As String
            Get
                Return Me.cod_productoField
            End Get
            Set
                ' The field is assigned before the event fires, so a handler that reads the
                ' property sees the new value. There is no equality check, so assigning the same
                ' value again still raises PropertyChanged.
                Me.cod_productoField = value
                Me.RaisePropertyChanged("cod_producto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property control_duplicidad() As String
            Get
                Return Me.control_duplicidadField
            End Get
            Set
                Me.control_duplicidadField = value
                Me.RaisePropertyChanged("control_duplicidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property d_dominio_semi() As String
            Get
                Return Me.d_dominio_semiField
            End Get
            Set
                Me.d_dominio_semiField = value
                Me.RaisePropertyChanged("d_dominio_semi")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property d_dominio_tractor() As String
            Get
                Return Me.d_dominio_tractorField
            End Get
            Set
                Me.d_dominio_tractorField = value
                Me.RaisePropertyChanged("d_dominio_tractor")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property djai() As String
            Get
                Return Me.djaiField
            End Get
            Set
                Me.djaiField = value
                Me.RaisePropertyChanged("djai")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property doc_despacho_plaza() As String
            Get
                Return Me.doc_despacho_plazaField
            End Get
            Set
                Me.doc_despacho_plazaField = value
                Me.RaisePropertyChanged("doc_despacho_plaza")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' f_operacion is held as text, so XmlSerializer passes it through unchanged with no date
        ''' parsing or validation. Any required format is entirely the caller's responsibility.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' gln_destino, gln_origen and gln_transportista occupy the consecutive positions 8 to 10.
        ''' Nothing here checks them against one another or against any format.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gln_destino() As String
            Get
                Return Me.gln_destinoField
            End Get
            Set
                Me.gln_destinoField = value
                Me.RaisePropertyChanged("gln_destino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gln_origen() As String
            Get
                Return Me.gln_origenField
            End Get
            Set
                Me.gln_origenField = value
                Me.RaisePropertyChanged("gln_origen")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' Assigning id_evento alone does not put it in the XML. For example, with id_evento = 42
        ''' and id_eventoSpecified still False, the element is dropped. With id_evento = 0 and the
        ''' flag True, the output contains the element with value 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' XmlSerializer pairs this flag with id_evento purely by the "Specified" name suffix. On
        ''' output, a False flag suppresses the element. On input, the serializer sets the flag to
        ''' True when the element is present. XmlIgnore keeps the flag itself out of the XML.
        ''' Renaming either member breaks the pairing without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_eventoSpecified() As Boolean
            Get
                Return Me.id_eventoFieldSpecified
            End Get
            Set
                ' The notification uses the flag's own name. A listener watching id_evento is
                ' therefore not told when only the element's inclusion changes.
                Me.id_eventoFieldSpecified = value
                Me.RaisePropertyChanged("id_eventoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as id_evento: id_paso_fronteraSpecified must also be True, or the number is
        ''' never written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id_paso_frontera() As Long
            Get
                Return Me.id_paso_fronteraField
            End Get
            Set
                Me.id_paso_fronteraField = value
                Me.RaisePropertyChanged("id_paso_frontera")
            End Set
        End Property
        
        ''' <summary>
        ''' After deserialization, False here means the element was absent, and in that case
        ''' id_paso_frontera holds 0, not a received value.
        ''' </summary>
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
        ''' id_tipo_documento and id_tipo_documento_operacion are independent Long elements at
        ''' positions 13 and 14. Each needs its own flag set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id_tipo_documento() As Long
            Get
                Return Me.id_tipo_documentoField
            End Get
            Set
                Me.id_tipo_documentoField = value
                Me.RaisePropertyChanged("id_tipo_documento")
            End Set
        End Property
        
        ''' <summary>
        ''' Set this flag together with id_tipo_documento. Setting only one of the pair either drops
        ''' the value or emits a meaningless 0.
        ''' </summary>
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
        
        ''' <summary>
        ''' Position 14 sits between id_tipo_documento and id_tipo_transporte. Renumbering any Order
        ''' here changes the element sequence that the receiving side sees.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id_tipo_documento_operacion() As Long
            Get
                Return Me.id_tipo_documento_operacionField
            End Get
            Set
                Me.id_tipo_documento_operacionField = value
                Me.RaisePropertyChanged("id_tipo_documento_operacion")
            End Set
        End Property
        
        ''' <summary>
        ''' Controls the inclusion of id_tipo_documento_operacion in the same way as the other
        ''' Specified flags.
        ''' </summary>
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
        ''' A Long element at position 15. It is emitted only when id_tipo_transporteSpecified is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id_tipo_transporte() As Long
            Get
                Return Me.id_tipo_transporteField
            End Get
            Set
                Me.id_tipo_transporteField = value
                Me.RaisePropertyChanged("id_tipo_transporte")
            End Set
        End Property
        
        ''' <summary>
        ''' Copying data between instances requires copying this flag as well. Otherwise the copy
        ''' silently omits id_tipo_transporte.
        ''' </summary>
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
        ''' Serialized as the XML Boolean text true or false, and only when
        ''' m_calidad_analiticaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property m_calidad_analitica() As Boolean
            Get
                Return Me.m_calidad_analiticaField
            End Get
            Set
                Me.m_calidad_analiticaField = value
                Me.RaisePropertyChanged("m_calidad_analitica")
            End Set
        End Property
        
        ''' <summary>
        ''' False suppresses the element whatever m_calidad_analitica holds, so a True value with a
        ''' False flag is never sent.
        ''' </summary>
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
        ''' Same Boolean pattern as m_calidad_analitica. The default False is written only once the
        ''' flag is set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property m_entrega_parcial() As Boolean
            Get
                Return Me.m_entrega_parcialField
            End Get
            Set
                Me.m_entrega_parcialField = value
                Me.RaisePropertyChanged("m_entrega_parcial")
            End Set
        End Property
        
        ''' <summary>
        ''' To send an explicit false for m_entrega_parcial, set this flag to True and leave the
        ''' value False.
        ''' </summary>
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
        ''' Written only when n_cantidadSpecified is True. For example, n_cantidad = 2.5 with the
        ''' flag set produces the text 2.5 inside the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' Cleared by default. After a deserialization where n_cantidad was missing, this flag
        ''' stays False and n_cantidad reads 0.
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
        ''' A string member, so it needs no flag: Nothing omits the element, and any other value is
        ''' written as text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' n_documento is a Long and needs n_documentoSpecified, while n_documento_operacion below
        ''' is a String. A numeric type drops leading zeros, so text such as 00123 comes back as
        ''' 123.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property n_documento() As Long
            Get
                Return Me.n_documentoField
            End Get
            Set
                Me.n_documentoField = value
                Me.RaisePropertyChanged("n_documento")
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with n_documento by name. Both must be set for the document number to appear in
        ''' the XML.
        ''' </summary>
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
        ''' Kept as text, so characters and leading zeros pass through exactly as assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=21, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' A string element at position 22. Nothing omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' The last serialized member, at Order 23. A new element must take a free Order value, and
        ''' reusing or shifting numbers changes the output sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property operacion_excento_djai() As Boolean
            Get
                Return Me.operacion_excento_djaiField
            End Get
            Set
                Me.operacion_excento_djaiField = value
                Me.RaisePropertyChanged("operacion_excento_djai")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this flag to False on an object that was deserialized earlier drops the element
        ''' on the next serialization, even though operacion_excento_djai keeps its value.
        ''' </summary>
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
        ''' Each instance has its own subscriber list, and the event is not part of the XML because
        ''' it is neither a public field nor a property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed in must match a property name exactly, and the compiler does not check
        ''' the string literal. Renaming a property without updating its literal makes bindings on
        ''' it stop updating.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when there are no subscribers, so no null check is needed.
            ' Handlers run synchronously inside the setter, so a handler's exception escapes the
            ' setter after the field has already changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A record of 24 string elements with Order 0 through 23. Every member is a reference type, so
    ''' none needs a Specified flag. id_localidad, id_provincia and id_tipo_agente are strings here,
    ''' unlike the Long identifiers in transaccionDTO, so they pass through as text without numeric
    ''' conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class agentePlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' All fields start as Nothing, and any field left unset is simply omitted from the
        ''' serialized element.
        ''' </summary>
        Private codigo_postalField As String
        
        Private cuitField As String
        
        Private departamentoField As String
        
        Private direccionField As String
        
        Private emailField As String
        
        Private entre_calle_1Field As String
        
        Private entre_calle_2Field As String
        
        Private fecha_altaField As String
        
        Private fecha_bajaField As String
        
        Private fecha_modField As String
        
        Private glnField As String
        
        Private gln_principalField As String
        
        Private id_localidadField As String
        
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
        ''' Uses the same Order and Unqualified scheme as transaccionDTO. Adding a member without
        ''' Order makes XmlSerializer reject the type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo_postal() As String
            Get
                Return Me.codigo_postalField
            End Get
            Set
                Me.codigo_postalField = value
                Me.RaisePropertyChanged("codigo_postal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property departamento() As String
            Get
                Return Me.departamentoField
            End Get
            Set
                Me.departamentoField = value
                Me.RaisePropertyChanged("departamento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
                Me.RaisePropertyChanged("direccion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("email")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property entre_calle_1() As String
            Get
                Return Me.entre_calle_1Field
            End Get
            Set
                Me.entre_calle_1Field = value
                Me.RaisePropertyChanged("entre_calle_1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property entre_calle_2() As String
            Get
                Return Me.entre_calle_2Field
            End Get
            Set
                Me.entre_calle_2Field = value
                Me.RaisePropertyChanged("entre_calle_2")
            End Set
        End Property
        
        ''' <summary>
        ''' fecha_alta, fecha_baja and fecha_mod are plain text with no date conversion, so
        ''' comparing or sorting them requires parsing them first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fecha_alta() As String
            Get
                Return Me.fecha_altaField
            End Get
            Set
                Me.fecha_altaField = value
                Me.RaisePropertyChanged("fecha_alta")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fecha_baja() As String
            Get
                Return Me.fecha_bajaField
            End Get
            Set
                Me.fecha_bajaField = value
                Me.RaisePropertyChanged("fecha_baja")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' gln and gln_principal are independent strings, and nothing in this class links them or
        ''' checks one against the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gln() As String
            Get
                Return Me.glnField
            End Get
            Set
                Me.glnField = value
                Me.RaisePropertyChanged("gln")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gln_principal() As String
            Get
                Return Me.gln_principalField
            End Get
            Set
                Me.gln_principalField = value
                Me.RaisePropertyChanged("gln_principal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=12, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id_localidad() As String
            Get
                Return Me.id_localidadField
            End Get
            Set
                Me.id_localidadField = value
                Me.RaisePropertyChanged("id_localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id_provincia() As String
            Get
                Return Me.id_provinciaField
            End Get
            Set
                Me.id_provinciaField = value
                Me.RaisePropertyChanged("id_provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id_tipo_agente() As String
            Get
                Return Me.id_tipo_agenteField
            End Get
            Set
                Me.id_tipo_agenteField = value
                Me.RaisePropertyChanged("id_tipo_agente")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre_localidad() As String
            Get
                Return Me.nombre_localidadField
            End Get
            Set
                Me.nombre_localidadField = value
                Me.RaisePropertyChanged("nombre_localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre_provincia() As String
            Get
                Return Me.nombre_provinciaField
            End Get
            Set
                Me.nombre_provinciaField = value
                Me.RaisePropertyChanged("nombre_provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre_tipo_agente() As String
            Get
                Return Me.nombre_tipo_agenteField
            End Get
            Set
                Me.nombre_tipo_agenteField = value
                Me.RaisePropertyChanged("nombre_tipo_agente")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property
        
        ''' <summary>
        ''' razon_social and razon_social_principal are likewise separate values with no consistency
        ''' check between them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razon_social() As String
            Get
                Return Me.razon_socialField
            End Get
            Set
                Me.razon_socialField = value
                Me.RaisePropertyChanged("razon_social")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=21, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razon_social_principal() As String
            Get
                Return Me.razon_social_principalField
            End Get
            Set
                Me.razon_social_principalField = value
                Me.RaisePropertyChanged("razon_social_principal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=22, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' The final element, at Order 23. A new member needs an Order value that does not collide
        ''' with this one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' A separate event from the one in transaccionDTO, so subscribers attach per instance of
        ''' this class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raised by every setter in this class using the literal property name, with the same
        ''' exact-match rule as in transaccionDTO.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A three-string record. Within this document it appears only as the item type of
    ''' productoPlain.sustancias, where each instance becomes one repeated item element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class sustanciaPlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private c_sustanciaField As String
        
        Private d_sustanciaField As String
        
        Private porcentajeField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c_sustancia() As String
            Get
                Return Me.c_sustanciaField
            End Get
            Set
                Me.c_sustanciaField = value
                Me.RaisePropertyChanged("c_sustancia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property d_sustancia() As String
            Get
                Return Me.d_sustanciaField
            End Get
            Set
                Me.d_sustanciaField = value
                Me.RaisePropertyChanged("d_sustancia")
            End Set
        End Property
        
        ''' <summary>
        ''' porcentaje is text, so no numeric parsing happens and the decimal separator stays as
        ''' received. Totals across substances require the caller to parse each value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentaje() As String
            Get
                Return Me.porcentajeField
            End Get
            Set
                Me.porcentajeField = value
                Me.RaisePropertyChanged("porcentaje")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Eight serialized members with Order 0 through 7. The substance list sits at position 6 as a
    ''' wrapped array rather than as a single element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class productoPlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private codigo_productoField As String
        
        Private descripcionField As String
        
        Private fecha_altaField As String
        
        Private fecha_bajaField As String
        
        Private fecha_modField As String
        
        Private glnField As String
        
        ''' <summary>
        ''' Starts as Nothing, in which case the wrapper element for the substances is not written
        ''' at all.
        ''' </summary>
        Private sustanciasField() As sustanciaPlain
        
        Private unidad_de_medidaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo_producto() As String
            Get
                Return Me.codigo_productoField
            End Get
            Set
                Me.codigo_productoField = value
                Me.RaisePropertyChanged("codigo_producto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
                Me.RaisePropertyChanged("descripcion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fecha_alta() As String
            Get
                Return Me.fecha_altaField
            End Get
            Set
                Me.fecha_altaField = value
                Me.RaisePropertyChanged("fecha_alta")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fecha_baja() As String
            Get
                Return Me.fecha_bajaField
            End Get
            Set
                Me.fecha_bajaField = value
                Me.RaisePropertyChanged("fecha_baja")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fecha_mod() As String
            Get
                Return Me.fecha_modField
            End Get
            Set
                Me.fecha_modField = value
                Me.RaisePropertyChanged("fecha_mod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gln() As String
            Get
                Return Me.glnField
            End Get
            Set
                Me.glnField = value
                Me.RaisePropertyChanged("gln")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes a sustancias wrapper element, and XmlArrayItem names each entry
        ''' sustancia, also unqualified. Order 6 shares its numbering with the XmlElement members. A
        ''' Nothing array omits the wrapper, while a zero-length array writes an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=6, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("sustancia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sustancias() As sustanciaPlain()
            Get
                Return Me.sustanciasField
            End Get
            Set
                ' The array reference is stored as given. Replacing or editing items inside it
                ' raises nothing here; only assigning a different array does. Changes to an item
                ' are reported by that item's own PropertyChanged.
                Me.sustanciasField = value
                Me.RaisePropertyChanged("sustancias")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 7 places this element after the substances wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7, Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidad_de_medida() As String
            Get
                Return Me.unidad_de_medidaField
            End Get
            Set
                Me.unidad_de_medidaField = value
                Me.RaisePropertyChanged("unidad_de_medida")
            End Set
        End Property
        
        ''' <summary>
        ''' Each instance's subscribers are notified for changes to any of the eight properties,
        ''' including reassignment of the substances array.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every setter here with a string literal that must stay in step with the
        ''' property's name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
