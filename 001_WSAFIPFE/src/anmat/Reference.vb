' Defines one XML-serializable record type and a set of plain value structures. In
' medicamentosDTOFraccion, each private field sits behind a property that maps it to one
' unqualified child element. The element's Order fixes its place in the output sequence. Every
' setter stores the value and then raises PropertyChanged, so bound listeners see each assignment.
' Three Long elements have a companion Boolean property that XmlSerializer checks before writing
' them. The pami structures only hold public fields, share no state with the class, and are copied
' by value when assigned.
Namespace anmat
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/")>  _
    Partial Public Class medicamentosDTOFraccion
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields start as Nothing for strings and as 0 or False for Long and Boolean.
        ''' XmlSerializer omits a string element whose value is Nothing, so a string that was never
        ''' set does not appear in the output.
        ''' </summary>
        Private apellidoField As String
        
        ''' <summary>
        ''' Quantity is kept as text, so nothing here checks that it is numeric. Whatever string is
        ''' assigned is written to the XML as it stands.
        ''' </summary>
        Private cantidadField As String
        
        Private cuit_destinoField As String
        
        Private cuit_origenField As String
        
        Private deptoField As String
        
        Private direccionField As String
        
        Private f_eventoField As String
        
        Private fecha_nacimientoField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        Private gtinField As String
        
        Private h_eventoField As String
        
        Private id_eventoField As String
        
        ''' <summary>
        ''' A Long cannot be Nothing, so a 0 here looks the same as a value that was never set.
        ''' Whether the element is written depends only on the companion Boolean that follows.
        ''' </summary>
        Private id_motivo_devolucionField As Long
        
        ''' <summary>
        ''' Defaults to False, which keeps id_motivo_devolucion out of the XML until a caller sets
        ''' id_motivo_devolucionSpecified to True.
        ''' </summary>
        Private id_motivo_devolucionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same Long-plus-flag arrangement as the field above. A new instance holds 0 with its flag
        ''' False, so the element is left out.
        ''' </summary>
        Private id_motivo_reposicionField As Long
        
        Private id_motivo_reposicionFieldSpecified As Boolean
        
        Private id_obra_socialField As String
        
        ''' <summary>
        ''' A new instance holds 0 here and is not serialized until id_programaSpecified is set to
        ''' True.
        ''' </summary>
        Private id_programaField As Long
        
        Private id_programaFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private loteField As String
        
        Private n_documentoField As String
        
        Private n_facturaField As String
        
        Private n_postalField As String
        
        Private n_remitoField As String
        
        Private nombresField As String
        
        Private nro_asociadoField As String
        
        Private numeroField As String
        
        Private numero_serialField As String
        
        Private otro_motivo_devolucionField As String
        
        Private pisoField As String
        
        Private provinciaField As String
        
        Private sexoField As String
        
        Private telefonoField As String
        
        Private tipo_documentoField As String
        
        Private vencimientoField As String
        
        ''' <summary>
        ''' Form Unqualified writes the child element without a namespace prefix, even though the
        ''' type itself belongs to the namespace in XmlTypeAttribute. Order 0 puts apellido first.
        ''' Once any member carries an Order, XmlSerializer requires one on every serialized member,
        ''' so a new property needs one too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads
                ' apellido sees the new value. The event fires even when the value is unchanged.
                Me.apellidoField = value
                Me.RaisePropertyChanged("apellido")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 1 follows apellido. The numbers ascend in step with the alphabetical field names,
        ''' and the element sequence in the document follows these numbers, not the order of
        ''' declaration.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cantidad() As String
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
                Me.RaisePropertyChanged("cantidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property cuit_destino() As String
            Get
                Return Me.cuit_destinoField
            End Get
            Set
                Me.cuit_destinoField = value
                Me.RaisePropertyChanged("cuit_destino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property cuit_origen() As String
            Get
                Return Me.cuit_origenField
            End Get
            Set
                Me.cuit_origenField = value
                Me.RaisePropertyChanged("cuit_origen")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property depto() As String
            Get
                Return Me.deptoField
            End Get
            Set
                Me.deptoField = value
                Me.RaisePropertyChanged("depto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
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
        ''' Event date and time travel as two separate strings, f_evento and h_evento (Order 11). No
        ''' format is enforced, so the caller's text is sent unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property f_evento() As String
            Get
                Return Me.f_eventoField
            End Get
            Set
                Me.f_eventoField = value
                Me.RaisePropertyChanged("f_evento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property fecha_nacimiento() As String
            Get
                Return Me.fecha_nacimientoField
            End Get
            Set
                Me.fecha_nacimientoField = value
                Me.RaisePropertyChanged("fecha_nacimiento")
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
        Public Property gtin() As String
            Get
                Return Me.gtinField
            End Get
            Set
                Me.gtinField = value
                Me.RaisePropertyChanged("gtin")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property h_evento() As String
            Get
                Return Me.h_eventoField
            End Get
            Set
                Me.h_eventoField = value
                Me.RaisePropertyChanged("h_evento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property id_evento() As String
            Get
                Return Me.id_eventoField
            End Get
            Set
                Me.id_eventoField = value
                Me.RaisePropertyChanged("id_evento")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 13 element, written only when id_motivo_devolucionSpecified is True. For example,
        ''' setting id_motivo_devolucion = 4 alone produces no element; also setting the Specified
        ''' property to True emits it. When reading, the serializer sets the flag to True if the
        ''' element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property id_motivo_devolucion() As Long
            Get
                Return Me.id_motivo_devolucionField
            End Get
            Set
                Me.id_motivo_devolucionField = value
                Me.RaisePropertyChanged("id_motivo_devolucion")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer recognizes it by the Specified
        ''' suffix on the matching property name and uses it only to decide whether to write that
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_devolucionSpecified() As Boolean
            Get
                Return Me.id_motivo_devolucionFieldSpecified
            End Get
            Set
                Me.id_motivo_devolucionFieldSpecified = value
                ' Raises its own property name, so listeners can tell a change in presence from a
                ' change in value.
                Me.RaisePropertyChanged("id_motivo_devolucionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 14 element, governed by id_motivo_reposicionSpecified the same way. Setting the
        ''' value without setting the flag sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property id_motivo_reposicion() As Long
            Get
                Return Me.id_motivo_reposicionField
            End Get
            Set
                Me.id_motivo_reposicionField = value
                Me.RaisePropertyChanged("id_motivo_reposicion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_reposicionSpecified() As Boolean
            Get
                Return Me.id_motivo_reposicionFieldSpecified
            End Get
            Set
                Me.id_motivo_reposicionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_reposicionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' id_obra_social is a string between the two flagged Long elements. It needs no Specified
        ''' companion because Nothing already leaves it out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property id_obra_social() As String
            Get
                Return Me.id_obra_socialField
            End Get
            Set
                Me.id_obra_socialField = value
                Me.RaisePropertyChanged("id_obra_social")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 16 element, written only when id_programaSpecified is True. After reading a
        ''' document without the element, the value stays 0 and the flag stays False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property id_programa() As Long
            Get
                Return Me.id_programaField
            End Get
            Set
                Me.id_programaField = value
                Me.RaisePropertyChanged("id_programa")
            End Set
        End Property
        
        ''' <summary>
        ''' Not serialized itself; it decides whether id_programa appears in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_programaSpecified() As Boolean
            Get
                Return Me.id_programaFieldSpecified
            End Get
            Set
                Me.id_programaFieldSpecified = value
                Me.RaisePropertyChanged("id_programaSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property
        
        ''' <summary>
        ''' Document number, postal code, invoice and delivery-note numbers are all strings, so
        ''' leading zeros are kept exactly as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property n_documento() As String
            Get
                Return Me.n_documentoField
            End Get
            Set
                Me.n_documentoField = value
                Me.RaisePropertyChanged("n_documento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property n_factura() As String
            Get
                Return Me.n_facturaField
            End Get
            Set
                Me.n_facturaField = value
                Me.RaisePropertyChanged("n_factura")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property n_postal() As String
            Get
                Return Me.n_postalField
            End Get
            Set
                Me.n_postalField = value
                Me.RaisePropertyChanged("n_postal")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property nombres() As String
            Get
                Return Me.nombresField
            End Get
            Set
                Me.nombresField = value
                Me.RaisePropertyChanged("nombres")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property nro_asociado() As String
            Get
                Return Me.nro_asociadoField
            End Get
            Set
                Me.nro_asociadoField = value
                Me.RaisePropertyChanged("nro_asociado")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        ''' <summary>
        ''' numero_serial is Order 26, placed between numero and otro_motivo_devolucion. Inserting a
        ''' new element means renumbering the members after it to keep the order ascending.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property numero_serial() As String
            Get
                Return Me.numero_serialField
            End Get
            Set
                Me.numero_serialField = value
                Me.RaisePropertyChanged("numero_serial")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property otro_motivo_devolucion() As String
            Get
                Return Me.otro_motivo_devolucionField
            End Get
            Set
                Me.otro_motivo_devolucionField = value
                Me.RaisePropertyChanged("otro_motivo_devolucion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property sexo() As String
            Get
                Return Me.sexoField
            End Get
            Set
                Me.sexoField = value
                Me.RaisePropertyChanged("sexo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property telefono() As String
            Get
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
                Me.RaisePropertyChanged("telefono")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property tipo_documento() As String
            Get
                Return Me.tipo_documentoField
            End Get
            Set
                Me.tipo_documentoField = value
                Me.RaisePropertyChanged("tipo_documento")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 33 is the highest number in use. A property added after vencimiento would take 34.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)>  _
        Public Property vencimiento() As String
            Get
                Return Me.vencimientoField
            End Get
            Set
                Me.vencimientoField = value
                Me.RaisePropertyChanged("vencimiento")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged. Every handler attached here receives the
        ''' notifications from all setters, including those of the three Specified flags.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared helper used by every setter. RaiseEvent does nothing when no handler is attached,
        ''' so assignments with no listeners only allocate the event arguments. Being Protected, it
        ''' can also be called by derived classes for their own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace

Partial Public Class pami
    ''' <summary>
    ''' A code and description pair. aError, pqError and sError have identical fields but are
    ''' distinct types, so a value of one cannot be assigned to another without copying the two
    ''' fields one by one.
    ''' </summary>
    Friend Structure aError
		Dim codigo as String
		Dim descripcion as String
	End Structure
	''' <summary>
	''' Fields declared with Dim are public, and a new value starts with every string as Nothing,
	''' every number as 0 and every Boolean as False. Many string names match properties of
	''' medicamentosDTOFraccion. The class properties id_motivo_reposicion, id_programa and
	''' otro_motivo_devolucion have no field of the same name here. Assigning the structure copies
	''' all of its fields.
	''' </summary>
	Friend Structure aTransaccion
		''' <summary>
		''' nombre and nombres are separate fields, so setting one leaves the other unchanged.
		''' </summary>
		Dim nombre as String
		Dim apellido as String
		Dim cuit_destino as String
		Dim cuit_origen as String
		Dim depto as String
		Dim direccion as String
		Dim f_evento as String
		Dim fecha_nacimiento as String
		Dim gln_destino as String
		Dim gln_origen as String
		Dim gtin as String
		Dim h_evento as String
		Dim id_evento as String
		''' <summary>
		''' Booleans ending in No sit beside the field whose name they extend. They default to
		''' False, and nothing in the structure ties their value to that field.
		''' </summary>
		Dim id_eventoNo as Boolean
		Dim id_obra_social as String
		Dim id_obra_socialNo as Boolean
		Dim localidad as String
		Dim lote as String
		Dim n_documento as String
		Dim n_factura as String
		Dim n_postal as String
		Dim n_remito as String
		Dim nombres as String
		Dim nro_asociado as String
		Dim numero as String
		Dim numero_serial as String
		Dim piso as String
		Dim provincia as String
		Dim sexo as String
		Dim tipo_documento as String
		Dim vencimiento as String
		Dim telefono as String
		Dim cantidad as String
		Dim desde_numero_serial as String
		Dim hasta_numero_serial as String
		Dim idGlobal as String
		''' <summary>
		''' The date ranges are held as strings, so comparing them needs parsing first. fechatHasta
		''' has a lower-case t, unlike fechaTDesde, and must be written exactly that way.
		''' </summary>
		Dim fechaOpDesde as String
		Dim fechaOpHasta as String
		Dim fechaTDesde as String
		Dim fechatHasta as String
		Dim fechaVtoDesde as String
		Dim fechaVtoHasta as String
		Dim idEstado as String
		Dim gln_informador as String
		Dim f_operacion as String
		Dim p_ids_transac as String
		Dim p_ids_transacNo as Boolean
		Dim d_evento as String
		Dim id_transaccion as String
		Dim f_transaccion as String
		Dim id_transaccion_global as String
		Dim razon_social_destino as String
		Dim razon_social_origen as String
		Dim id_detalle_evento as String
		Dim pedido as String
		''' <summary>
		''' Unlike the string identifiers above, these are Long and start at 0 in a new value.
		''' </summary>
		Dim idEstadoTransaccion as Long
		Dim idLocalidad as Long
		Dim idProvincia as Long
		''' <summary>
		''' offset and pagina are Integer and start at 0. orderby is free text.
		''' </summary>
		Dim offset as Integer
		Dim pagina as Integer
		Dim orderby as String
		Dim calle as String
		''' <summary>
		''' idmotivodevolucion is a Long, as is id_motivo_devolucion in the class. Its paired No
		''' flag is declared after idtipodocumentoNo, not next to it.
		''' </summary>
		Dim idmotivodevolucion as Long
		Dim idtipodocumento as Long
		Dim idtipodocumentoNo as Boolean
		Dim idmotivodevolucionNo as Boolean
		Dim clocalidad as String
		Dim cprovincia as String
	End Structure
	Friend Structure pqError
		Dim codigo as String
		Dim descripcion as String
	End Structure
	''' <summary>
	''' porcentaje is text, so any arithmetic on it needs a numeric conversion that can fail on
	''' non-numeric content.
	''' </summary>
	Friend Structure pqSustancia
		Dim c_sustancia as String
		Dim d_sustancia as String
		Dim porcentaje as String
	End Structure
	''' <summary>
	''' Long identifiers here mostly come in pairs with a Boolean ending in No. n_documento is a
	''' Long here but a String in the class, so moving a value between them needs a conversion that
	''' throws on text such as an empty string.
	''' </summary>
	Friend Structure pqTransaccion
		Dim cod_producto as String
		Dim d_dominio_semi as String
		Dim d_dominio_tractor as String
		Dim djai as String
		Dim doc_despacho_plaza as String
		Dim doc_permiso_embarque as String
		Dim f_operacion as String
		Dim gln_destino as String
		Dim gln_origen as String
		Dim id_evento as Long
		Dim id_eventoNo as Boolean
		Dim id_paso_frontera_egreso as Long
		Dim id_paso_frontera_egresoNo as Boolean
		Dim id_paso_frontera_ingreso as Long
		Dim id_paso_frontera_ingresoNo as Boolean
		Dim id_tipo_documento as Long
		Dim id_tipo_documentoNo as Boolean
		Dim id_tipo_documento_operacion as Long
		Dim id_tipo_documento_operacionNo as Boolean
		Dim id_tipo_transporte as Long
		Dim id_tipo_transporteNo as Boolean
		''' <summary>
		''' m_calidad_analitica is already a Boolean yet still has a companion Boolean, so the
		''' structure holds two independent flags for it.
		''' </summary>
		Dim m_calidad_analitica as Boolean
		Dim m_calidad_analiticaNo as Boolean
		Dim m_entrega_parcial as String
		Dim n_cantidad as Long
		Dim n_cantidadNo as Boolean
		Dim n_cert_rnpq as String
		Dim n_documento as Long
		Dim n_documentoNo as Boolean
		Dim n_documento_operacion as String
		Dim n_lote as String
		Dim n_remito as String
		Dim n_serie as String
		Dim cuit as String
		Dim RNQP as String
		Dim razonsocial as String
		''' <summary>
		''' Paging counts are Integer and start at 0, while idprovincia, idtipoagente and
		''' idlocalidad are strings here, unlike the Long ids in aTransaccion.
		''' </summary>
		Dim cantidadpaginas as Integer
		Dim cantidadporpaginas as Integer
		Dim idprovincia as String
		Dim idtipoagente as String
		Dim idlocalidad as String
		Dim gtin as String
		Dim gtin2 as String
		Dim estadodescrpcion as String
		Dim fechavigencia as String
		''' <summary>
		''' SByte limits inscripto to -128 through 127. CSByte on a value outside that range throws
		''' OverflowException.
		''' </summary>
		Dim inscripto as SByte
		Dim codigo_postal as String
		Dim departamento as String
		Dim direccion as String
		Dim email as String
		Dim entre_calle_1 as String
		Dim entre_calle_2 as String
		Dim fecha_alta as String
		Dim fecha_baja as String
		Dim fecha_mod as String
		Dim nombre_localidad as String
		Dim nombre_provincia as String
		Dim nombre_tipo_agente as String
		Dim numero as String
		Dim piso as String
		Dim razon_social_principal as String
		Dim telefono as String
		Dim unidad_de_medida as String
		''' <summary>
		''' Arrays are reference types, so copying a pqTransaccion copies only the reference and
		''' both copies share the same pqSustancia elements. A new value holds Nothing here until an
		''' array is assigned.
		''' </summary>
		Dim sustancias() as pqSustancia
	End Structure
	Friend Structure sError
		Dim codigo as String
		Dim descripcion as String
	End Structure
	''' <summary>
	''' Fields with the same names as elsewhere have different types: localidad and provincia are
	''' Long here, while clocalidad and cprovincia hold strings. p_ids_transac is a Long, not a
	''' String as in aTransaccion.
	''' </summary>
	Friend Structure sTransaccion
		Dim apellidoNombres as String
		Dim cod_producto as String
		Dim cuit as String
		Dim direccion as String
		''' <summary>
		''' en_transporte is itself a Boolean, yet it also has a companion Boolean, as
		''' m_calidad_analitica does in pqTransaccion.
		''' </summary>
		Dim en_transporte as Boolean
		Dim en_transporteNo as Boolean
		Dim f_elaboracion as String
		Dim f_operacion as String
		Dim f_vto as String
		Dim gln_destino as String
		Dim gln_origen as String
		Dim id_evento as Long
		Dim id_eventoNo as Boolean
		Dim id_motivo_destruccion as Long
		Dim id_motivo_destruccionNo as Boolean
		Dim localidad as Long
		Dim localidadNo as Boolean
		Dim motivo_devolucion as String
		Dim n_cae as String
		Dim n_cai as String
		''' <summary>
		''' Decimal keeps fractional quantities exactly, so 2.5 stays 2.5. Moving the value into the
		''' Long n_cantidad of pqTransaccion with CLng rounds to even: 2.5 becomes 2 and 3.5 becomes
		''' 4.
		''' </summary>
		Dim n_cantidad as Decimal
		Dim n_cantidadNo as Boolean
		Dim n_lote as String
		Dim n_manifiesto as String
		Dim n_postal as String
		Dim n_remito as String
		Dim n_serie as String
		Dim n_vale_compra as String
		Dim numero as Long
		Dim numeroNo as Boolean
		Dim observaciones as String
		Dim provincia as Long
		Dim provinciaNo as Boolean
		''' <summary>
		''' Parsing the String p_ids_transac of aTransaccion into this Long fails on non-digit text
		''' and overflows beyond the Long range.
		''' </summary>
		Dim p_ids_transac as Long
		Dim p_ids_transacNo as Boolean
		Dim id_transaccion as String
		Dim fechaTDesde as String
		Dim fechatHasta as String
		Dim fechaEvDesde as String
		Dim fechaEvHasta as String
		Dim gln_informador as String
		Dim gtin as String
		Dim id_tipotransaccion as String
		''' <summary>
		''' idtransaccionglobal is a Long here, while the global id in aTransaccion is the String
		''' field idGlobal, so the two cannot be assigned directly.
		''' </summary>
		Dim idtransaccionglobal as Long
		Dim d_estado_transaccion as String
		Dim d_agente_destino as String
		Dim d_producto as String
		Dim d_evento as String
		Dim clocalidad as String
		Dim cprovincia as String
		''' <summary>
		''' ftransaccion carries no underscore, unlike f_transaccion in aTransaccion, so code that
		''' copies by name has to map the two explicitly.
		''' </summary>
		Dim ftransaccion as String
	End Structure
End Class
