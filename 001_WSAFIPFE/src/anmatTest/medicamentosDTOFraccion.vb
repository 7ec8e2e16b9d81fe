' Holds one record of string and Long values that XmlSerializer turns into XML elements in a fixed
' order under the namespace given on the class. Each property setter stores its value and then
' raises PropertyChanged through RaisePropertyChanged, so bound views see every assignment. Three
' Long properties each have a companion Boolean ending in Specified. The serializer reads that
' Boolean to decide whether the number is written at all, and sets it when the element is read
' back. Callers fill the properties one by one, and setting a Long leaves its Specified flag as it
' was.
Imports System.Xml.Serialization

Namespace anmatTest
    ''' <summary>
    ''' XmlType puts the type in the given XML namespace; DesignerCategory "code" stops designers
    ''' treating it as a component; Serializable allows runtime serialization. This type lives in
    ''' anmatTest and is distinct from anmat.medicamentosDTOFraccion, so instances of one cannot be
    ''' passed where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"), _
     Serializable()> _
    Public Class medicamentosDTOFraccion
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing fields for the serialized properties; every one except the three Long ids is a
        ''' String, so the serializer writes whatever text callers put in, with no parsing or
        ''' validation here.
        ''' </summary>
        Private apellidoField As String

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
        ''' Long defaults to 0, which could not be told apart from a real 0 without the companion
        ''' flag on the next field.
        ''' </summary>
        Private id_motivo_devolucionField As Long

        ''' <summary>
        ''' Defaults to False, so id_motivo_devolucion is left out of the XML until a caller sets
        ''' this flag to True.
        ''' </summary>
        Private id_motivo_devolucionFieldSpecified As Boolean

        Private id_motivo_reposicionField As Long

        Private id_motivo_reposicionFieldSpecified As Boolean

        Private id_obra_socialField As String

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
        ''' Order fixes element position in the XML. Once any member has Order, XmlSerializer
        ''' requires it on every serialized member, so a new property needs the next number (34) or
        ''' serializer construction fails. Unqualified writes elements without a namespace prefix.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)> _
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set(ByVal value As String)
                Me.apellidoField = value
                ' The event fires on every assignment, even when the new value equals the old one.
                Me.RaisePropertyChanged("apellido")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)> _
        Public Property cantidad() As String
            Get
                ' cantidad is a String, so any numeric format must be produced by the caller
                ' before assignment.
                Return Me.cantidadField
            End Get
            Set(ByVal value As String)
                Me.cantidadField = value
                ' A null string element is omitted from the XML because these elements are not
                ' marked nullable, so clearing a property removes its element rather than sending
                ' it empty.
                Me.RaisePropertyChanged("cantidad")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)> _
        Public Property cuit_destino() As String
            Get
                Return Me.cuit_destinoField
            End Get
            Set(ByVal value As String)
                Me.cuit_destinoField = value
                Me.RaisePropertyChanged("cuit_destino")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)> _
        Public Property cuit_origen() As String
            Get
                Return Me.cuit_origenField
            End Get
            Set(ByVal value As String)
                Me.cuit_origenField = value
                Me.RaisePropertyChanged("cuit_origen")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)> _
        Public Property depto() As String
            Get
                Return Me.deptoField
            End Get
            Set(ByVal value As String)
                Me.deptoField = value
                Me.RaisePropertyChanged("depto")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)> _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set(ByVal value As String)
                Me.direccionField = value
                Me.RaisePropertyChanged("direccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)> _
        Public Property f_evento() As String
            Get
                Return Me.f_eventoField
            End Get
            Set(ByVal value As String)
                Me.f_eventoField = value
                Me.RaisePropertyChanged("f_evento")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)> _
        Public Property fecha_nacimiento() As String
            Get
                Return Me.fecha_nacimientoField
            End Get
            Set(ByVal value As String)
                Me.fecha_nacimientoField = value
                Me.RaisePropertyChanged("fecha_nacimiento")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)> _
        Public Property gln_destino() As String
            Get
                Return Me.gln_destinoField
            End Get
            Set(ByVal value As String)
                Me.gln_destinoField = value
                Me.RaisePropertyChanged("gln_destino")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)> _
        Public Property gln_origen() As String
            Get
                Return Me.gln_origenField
            End Get
            Set(ByVal value As String)
                Me.gln_origenField = value
                Me.RaisePropertyChanged("gln_origen")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)> _
        Public Property gtin() As String
            Get
                Return Me.gtinField
            End Get
            Set(ByVal value As String)
                Me.gtinField = value
                Me.RaisePropertyChanged("gtin")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)> _
        Public Property h_evento() As String
            Get
                Return Me.h_eventoField
            End Get
            Set(ByVal value As String)
                Me.h_eventoField = value
                Me.RaisePropertyChanged("h_evento")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)> _
        Public Property id_evento() As String
            Get
                Return Me.id_eventoField
            End Get
            Set(ByVal value As String)
                Me.id_eventoField = value
                Me.RaisePropertyChanged("id_evento")
            End Set
        End Property

        ''' <summary>
        ''' Serialized as element 13 only when id_motivo_devolucionSpecified is True; for example,
        ''' setting this to 5 alone still sends nothing for it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)> _
        Public Property id_motivo_devolucion() As Long
            Get
                Return Me.id_motivo_devolucionField
            End Get
            Set(ByVal value As Long)
                Me.id_motivo_devolucionField = value
                Me.RaisePropertyChanged("id_motivo_devolucion")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; XmlSerializer still reads it by the
        ''' PropertyNameSpecified naming convention, and sets it to True when it reads the element
        ''' back.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property id_motivo_devolucionSpecified() As Boolean
            Get
                Return Me.id_motivo_devolucionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Changing the flag does not touch id_motivo_devolucionField, so turning it back
                ' off hides the value without clearing it.
                Me.id_motivo_devolucionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_devolucionSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Element 14; follows the same rule as id_motivo_devolucion and is written only when
        ''' id_motivo_reposicionSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)> _
        Public Property id_motivo_reposicion() As Long
            Get
                Return Me.id_motivo_reposicionField
            End Get
            Set(ByVal value As Long)
                Me.id_motivo_reposicionField = value
                Me.RaisePropertyChanged("id_motivo_reposicion")
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element but consulted by the serializer to include or omit
        ''' id_motivo_reposicion.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property id_motivo_reposicionSpecified() As Boolean
            Get
                Return Me.id_motivo_reposicionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.id_motivo_reposicionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_reposicionSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Element 15 is a String, so it carries no Specified flag and is omitted only when
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)> _
        Public Property id_obra_social() As String
            Get
                Return Me.id_obra_socialField
            End Get
            Set(ByVal value As String)
                Me.id_obra_socialField = value
                Me.RaisePropertyChanged("id_obra_social")
            End Set
        End Property

        ''' <summary>
        ''' Element 16, the third Long; without id_programaSpecified set to True, a value such as 3
        ''' is never sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)> _
        Public Property id_programa() As Long
            Get
                Return Me.id_programaField
            End Get
            Set(ByVal value As Long)
                Me.id_programaField = value
                Me.RaisePropertyChanged("id_programa")
            End Set
        End Property

        ''' <summary>
        ''' Companion flag for id_programa; like the other two flags it starts False and only
        ''' callers change it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property id_programaSpecified() As Boolean
            Get
                Return Me.id_programaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.id_programaFieldSpecified = value
                Me.RaisePropertyChanged("id_programaSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Numbering continues at 17 after the Long block because the Specified flags are ignored
        ''' and take no position.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)> _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set(ByVal value As String)
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)> _
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set(ByVal value As String)
                Me.loteField = value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property

        ''' <summary>
        ''' All numbering, identifier and address values from here on are plain strings, so leading
        ''' zeros survive serialization unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)> _
        Public Property n_documento() As String
            Get
                Return Me.n_documentoField
            End Get
            Set(ByVal value As String)
                Me.n_documentoField = value
                Me.RaisePropertyChanged("n_documento")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)> _
        Public Property n_factura() As String
            Get
                Return Me.n_facturaField
            End Get
            Set(ByVal value As String)
                Me.n_facturaField = value
                Me.RaisePropertyChanged("n_factura")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)> _
        Public Property n_postal() As String
            Get
                Return Me.n_postalField
            End Get
            Set(ByVal value As String)
                Me.n_postalField = value
                Me.RaisePropertyChanged("n_postal")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)> _
        Public Property n_remito() As String
            Get
                Return Me.n_remitoField
            End Get
            Set(ByVal value As String)
                Me.n_remitoField = value
                Me.RaisePropertyChanged("n_remito")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)> _
        Public Property nombres() As String
            Get
                Return Me.nombresField
            End Get
            Set(ByVal value As String)
                Me.nombresField = value
                Me.RaisePropertyChanged("nombres")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)> _
        Public Property nro_asociado() As String
            Get
                Return Me.nro_asociadoField
            End Get
            Set(ByVal value As String)
                Me.nro_asociadoField = value
                Me.RaisePropertyChanged("nro_asociado")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)> _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set(ByVal value As String)
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property

        ''' <summary>
        ''' Element 26 is a String like the rest of the text fields, so the serializer adds no
        ''' formatting to it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)> _
        Public Property numero_serial() As String
            Get
                Return Me.numero_serialField
            End Get
            Set(ByVal value As String)
                Me.numero_serialField = value
                Me.RaisePropertyChanged("numero_serial")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)> _
        Public Property otro_motivo_devolucion() As String
            Get
                Return Me.otro_motivo_devolucionField
            End Get
            Set(ByVal value As String)
                Me.otro_motivo_devolucionField = value
                Me.RaisePropertyChanged("otro_motivo_devolucion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)> _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set(ByVal value As String)
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)> _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set(ByVal value As String)
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property

        ''' <summary>
        ''' Element 30 is a free string; no allowed set of values is enforced by this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)> _
        Public Property sexo() As String
            Get
                Return Me.sexoField
            End Get
            Set(ByVal value As String)
                Me.sexoField = value
                Me.RaisePropertyChanged("sexo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)> _
        Public Property telefono() As String
            Get
                Return Me.telefonoField
            End Get
            Set(ByVal value As String)
                Me.telefonoField = value
                Me.RaisePropertyChanged("telefono")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)> _
        Public Property tipo_documento() As String
            Get
                Return Me.tipo_documentoField
            End Get
            Set(ByVal value As String)
                Me.tipo_documentoField = value
                Me.RaisePropertyChanged("tipo_documento")
            End Set
        End Property

        ''' <summary>
        ''' Element 33 is the highest Order in the class; vencimiento is a String, so its text
        ''' format is whatever the caller assigns.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)> _
        Public Property vencimiento() As String
            Get
                Return Me.vencimientoField
            End Get
            Set(ByVal value As String)
                Me.vencimientoField = value
                Me.RaisePropertyChanged("vencimiento")
            End Set
        End Property

        ''' <summary>
        ''' Declared with Implements so data-binding code that only knows INotifyPropertyChanged can
        ''' subscribe; VB stores the handlers in the hidden field PropertyChangedEvent.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter calls this after storing its value, so subscribers always see the new value
        ''' when the event arrives; the name passed is the property name as written.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the check and the call cannot cause a null reference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and the method returns without doing
            ' anything.
            If (Not (propertyChanged) Is Nothing) Then
                ' Sender is Me, and the event args carry the property name, such as "lote" when
                ' lote was just set.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class


End Namespace
