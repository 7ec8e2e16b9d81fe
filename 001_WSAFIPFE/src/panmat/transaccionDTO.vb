' Holds one transaction record as a plain data object that XmlSerializer turns into XML elements
' and reads back from them, and it notifies listeners whenever any property is assigned. Each
' public property wraps a private backing field. Its setter stores the new value and then calls
' RaisePropertyChanged with the property's own name. String properties go into the XML only when
' they are not Nothing. The five Long properties go in only when their companion Specified flag is
' True. Element order in the XML is fixed by the Order values 0 to 31, not by the order of
' declaration.
Namespace panmat
    
    ''' <summary>
    ''' The XmlType namespace applies to the type as a whole. Each property's Form:=Unqualified
    ''' means its child elements carry no namespace. Serializable also allows binary or other
    ''' runtime serialization of the private fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class transaccionDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' String backing fields start as Nothing, and XmlSerializer leaves out the element of a
        ''' Nothing string property, so an unset string never appears in the output.
        ''' </summary>
        Private apellidosField As String
        
        Private calleField As String
        
        Private codDiagnosticoField As String
        
        Private codHivField As String
        
        Private codPostalField As String
        
        Private cuitMedicoField As String
        
        Private departamentoField As String
        
        Private fechaNacimientoField As String
        
        Private glnDestinoField As String
        
        Private glnOrigenField As String
        
        Private gtinField As String
        
        ''' <summary>
        ''' Long cannot be Nothing, so it defaults to 0. On its own, a 0 here cannot show whether
        ''' the value was set or just defaulted, which is why it is paired with the flag below.
        ''' </summary>
        Private idEventoField As Long
        
        ''' <summary>
        ''' This flag starts False. XmlSerializer writes the idEvento element only when the flag is
        ''' True, so setting idEvento alone changes nothing in the XML.
        ''' </summary>
        Private idEventoFieldSpecified As Boolean
        
        Private idMotivoDevolucionField As Long
        
        Private idMotivoDevolucionFieldSpecified As Boolean
        
        Private idObraSocialField As Long
        
        Private idObraSocialFieldSpecified As Boolean
        
        Private idTipoDocumentoField As Long
        
        Private idTipoDocumentoFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private loteField As String
        
        Private nombresField As String
        
        Private nroAfiliadoField As String
        
        Private nroCalleField As Long
        
        Private nroCalleFieldSpecified As Boolean
        
        Private nroDocumentoField As String
        
        Private nroFacturaField As String
        
        Private nroRemitoField As String
        
        Private nroSerialField As String
        
        Private otroMotivoDevolucionField As String
        
        Private pisoField As String
        
        Private provinciaField As String
        
        Private sexoField As String
        
        Private telefonoField As String
        
        Private vencimientoField As String
        
        Private fEventoField As String
        
        Private hEventoField As String
        
        ''' <summary>
        ''' Once Order is given on any serialized member, XmlSerializer requires it on all of them.
        ''' A new serialized property therefore needs its own Order value, or serialization fails
        ''' when the serializer is built.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidos() As String
            Get
                Return Me.apellidosField
            End Get
            Set
                ' The field is assigned before the event fires, so handlers that read apellidos
                ' see the new value. The event fires even when the new value equals the old one,
                ' because there is no comparison.
                Me.apellidosField = value
                Me.RaisePropertyChanged("apellidos")
            End Set
        End Property
        
        ''' <summary>
        ''' Like apellidos, this only stores the string and notifies. No trimming, length limit or
        ''' format check happens anywhere in the class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property calle() As String
            Get
                Return Me.calleField
            End Get
            Set
                Me.calleField = value
                Me.RaisePropertyChanged("calle")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property codDiagnostico() As String
            Get
                Return Me.codDiagnosticoField
            End Get
            Set
                Me.codDiagnosticoField = value
                Me.RaisePropertyChanged("codDiagnostico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property codHiv() As String
            Get
                Return Me.codHivField
            End Get
            Set
                Me.codHivField = value
                Me.RaisePropertyChanged("codHiv")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property codPostal() As String
            Get
                Return Me.codPostalField
            End Get
            Set
                Me.codPostalField = value
                Me.RaisePropertyChanged("codPostal")
            End Set
        End Property
        
        ''' <summary>
        ''' Stored exactly as given. Any formatting the receiving service expects must be done by
        ''' the caller before assignment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property cuitMedico() As String
            Get
                Return Me.cuitMedicoField
            End Get
            Set
                Me.cuitMedicoField = value
                Me.RaisePropertyChanged("cuitMedico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property departamento() As String
            Get
                Return Me.departamentoField
            End Get
            Set
                Me.departamentoField = value
                Me.RaisePropertyChanged("departamento")
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as String, so no parsing or date validation happens here and whatever text is
        ''' assigned is serialized unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property fechaNacimiento() As String
            Get
                Return Me.fechaNacimientoField
            End Get
            Set
                Me.fechaNacimientoField = value
                Me.RaisePropertyChanged("fechaNacimiento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property glnDestino() As String
            Get
                Return Me.glnDestinoField
            End Get
            Set
                Me.glnDestinoField = value
                Me.RaisePropertyChanged("glnDestino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property glnOrigen() As String
            Get
                Return Me.glnOrigenField
            End Get
            Set
                Me.glnOrigenField = value
                Me.RaisePropertyChanged("glnOrigen")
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
        
        ''' <summary>
        ''' Example: assigning idEvento = 5 while idEventoSpecified is False produces XML with no
        ''' idEvento element. Setting idEventoSpecified = True as well emits it with value 5.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property idEvento() As Long
            Get
                Return Me.idEventoField
            End Get
            Set
                Me.idEventoField = value
                Me.RaisePropertyChanged("idEvento")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. When reading XML, XmlSerializer sets
        ''' this flag to True if the idEvento element was present, so after deserialization it tells
        ''' a real 0 apart from a missing element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idEventoSpecified() As Boolean
            Get
                Return Me.idEventoFieldSpecified
            End Get
            Set
                ' Changing the flag also raises PropertyChanged, under the name
                ' "idEventoSpecified" and not "idEvento". A listener tracking whether the value
                ' will be sent must watch both names.
                Me.idEventoFieldSpecified = value
                Me.RaisePropertyChanged("idEventoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same value-plus-flag rule as idEvento. The value is serialized only while
        ''' idMotivoDevolucionSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property idMotivoDevolucion() As Long
            Get
                Return Me.idMotivoDevolucionField
            End Get
            Set
                Me.idMotivoDevolucionField = value
                Me.RaisePropertyChanged("idMotivoDevolucion")
            End Set
        End Property
        
        ''' <summary>
        ''' This flag is not set automatically when idMotivoDevolucion is assigned. The caller must
        ''' set both, in either order, for the element to be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idMotivoDevolucionSpecified() As Boolean
            Get
                Return Me.idMotivoDevolucionFieldSpecified
            End Get
            Set
                Me.idMotivoDevolucionFieldSpecified = value
                Me.RaisePropertyChanged("idMotivoDevolucionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same rule. An assigned idObraSocial is left out of the XML until
        ''' idObraSocialSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property idObraSocial() As Long
            Get
                Return Me.idObraSocialField
            End Get
            Set
                Me.idObraSocialField = value
                Me.RaisePropertyChanged("idObraSocial")
            End Set
        End Property
        
        ''' <summary>
        ''' After deserialization, False here means the element was absent. In that case
        ''' idObraSocial still holds its default 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idObraSocialSpecified() As Boolean
            Get
                Return Me.idObraSocialFieldSpecified
            End Get
            Set
                Me.idObraSocialFieldSpecified = value
                Me.RaisePropertyChanged("idObraSocialSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same rule. The value is serialized only when idTipoDocumentoSpecified is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property idTipoDocumento() As Long
            Get
                Return Me.idTipoDocumentoField
            End Get
            Set
                Me.idTipoDocumentoField = value
                Me.RaisePropertyChanged("idTipoDocumento")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this flag True while idTipoDocumento was never assigned writes an element with
        ''' value 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idTipoDocumentoSpecified() As Boolean
            Get
                Return Me.idTipoDocumentoFieldSpecified
            End Get
            Set
                Me.idTipoDocumentoFieldSpecified = value
                Me.RaisePropertyChanged("idTipoDocumentoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other strings, an empty string is still written as an empty element, while
        ''' Nothing is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property nombres() As String
            Get
                Return Me.nombresField
            End Get
            Set
                Me.nombresField = value
                Me.RaisePropertyChanged("nombres")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property nroAfiliado() As String
            Get
                Return Me.nroAfiliadoField
            End Get
            Set
                Me.nroAfiliadoField = value
                Me.RaisePropertyChanged("nroAfiliado")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the only Long property outside the id group. It follows the same rule and is
        ''' serialized only while nroCalleSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property nroCalle() As Long
            Get
                Return Me.nroCalleField
            End Get
            Set
                Me.nroCalleField = value
                Me.RaisePropertyChanged("nroCalle")
            End Set
        End Property
        
        ''' <summary>
        ''' Ignored by XML. Setting it to False again after assigning nroCalle drops the element
        ''' from later serializations without clearing the stored value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroCalleSpecified() As Boolean
            Get
                Return Me.nroCalleFieldSpecified
            End Get
            Set
                Me.nroCalleFieldSpecified = value
                Me.RaisePropertyChanged("nroCalleSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' This is a String, unlike the Long identifiers above, so leading zeros or non-digit
        ''' characters are kept as assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property nroDocumento() As String
            Get
                Return Me.nroDocumentoField
            End Get
            Set
                Me.nroDocumentoField = value
                Me.RaisePropertyChanged("nroDocumento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property nroFactura() As String
            Get
                Return Me.nroFacturaField
            End Get
            Set
                Me.nroFacturaField = value
                Me.RaisePropertyChanged("nroFactura")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property nroRemito() As String
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
                Me.RaisePropertyChanged("nroRemito")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property nroSerial() As String
            Get
                Return Me.nroSerialField
            End Get
            Set
                Me.nroSerialField = value
                Me.RaisePropertyChanged("nroSerial")
            End Set
        End Property
        
        ''' <summary>
        ''' A plain string with no link to idMotivoDevolucion or its flag. The class does not
        ''' enforce any rule about which of the two is filled.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property otroMotivoDevolucion() As String
            Get
                Return Me.otroMotivoDevolucionField
            End Get
            Set
                Me.otroMotivoDevolucionField = value
                Me.RaisePropertyChanged("otroMotivoDevolucion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property sexo() As String
            Get
                Return Me.sexoField
            End Get
            Set
                Me.sexoField = value
                Me.RaisePropertyChanged("sexo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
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
        ''' Kept as String and written unchanged. No date or format check is applied.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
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
        ''' Order 30 and 31 put fEvento and hEvento last in the XML, even if they are declared or
        ''' set earlier.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property fEvento() As String
            Get
                Return Me.fEventoField
            End Get
            Set
                Me.fEventoField = value
                Me.RaisePropertyChanged("fEvento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property hEvento() As String
            Get
                Return Me.hEventoField
            End Get
            Set
                ' Like every setter, this raises the event after the store, with a hard-coded name
                ' literal. Renaming the property without updating the literal would report a name
                ' no binding can match.
                Me.hEventoField = value
                Me.RaisePropertyChanged("hEvento")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged, so data-binding or other listeners can subscribe and
        ''' react to each assignment made through the properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work normally on an
        ''' object nobody listens to. It is Protected, so derived classes can raise notifications
        ''' for members they add.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created on every call, and handlers run
            ' synchronously on the thread that performed the assignment.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
