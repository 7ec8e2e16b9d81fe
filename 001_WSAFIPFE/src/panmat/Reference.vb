' Maps the XML of a web service's two catalogue replies onto .NET objects that XmlSerializer fills
' and reads. catalogoGTINResponse and catalogoGLNResponse are the outer records. Each carries a
' page count, an error flag, an array of webServiceError entries and an array of item records:
' productoDTO in the first, agenteDTO in the second. When reading, data moves from each XML
' element through the matching property setter into a private backing field. Every setter then
' raises PropertyChanged with the property's name, so bound listeners see the change. No state is
' shared between instances, and each class declares its own event and raiser.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace panmat
    
    ''' <summary>
    ''' Record for one entry of lstProductos in catalogoGTINResponse. All sixteen values are held as
    ''' strings, so identifiers, counts and date-like values arrive exactly as the service wrote
    ''' them, and nothing here parses them or checks their range. XmlType places the type in the
    ''' given namespace. Form Unqualified on each member means the child elements themselves are
    ''' read and written with no namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace] :="http://business.webservice.inssjp.com/")>  _
    Public Class productoDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields hold exactly what the setters receive, with no trimming or validation.
        ''' Each starts as Nothing until XmlSerializer or a caller assigns it. A missing element
        ''' therefore leaves its property Nothing, while an empty element such as &lt;marca/&gt;
        ''' gives an empty string, so callers must handle both.
        ''' </summary>
        Private certificadoAnmatField As String
        
        Private dioptriaField As String
        
        Private gtinField As String
        
        Private idProductoField As String
        
        Private marcaField As String
        
        Private modeloField As String
        
        Private observacionField As String
        
        Private ultimoLoteGtinField As String
        
        Private unidadesField As String
        
        Private vigenciaDdeAnmatField As String
        
        Private vigenciaDdeGtinField As String
        
        Private vigenciaHtaAnmatField As String
        
        Private vigenciaHtaGtinField As String
        
        Private dCondicionTrazabilidadField As String
        
        Private dNombreGenericoField As String
        
        Private dSoporteTrazabilidadField As String
        
        ''' <summary>
        ''' Order values 0 to 15 fix the element sequence that XmlSerializer writes and expects when
        ''' reading. Once any member of a class uses Order, XmlSerializer requires every serialized
        ''' member to have one. A new property here needs Order 16, and reordering existing numbers
        ''' changes the XML that is produced and accepted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property certificadoAnmat() As String
            Get
                Return Me.certificadoAnmatField
            End Get
            Set
                Me.certificadoAnmatField = value
                ' The field is assigned before the event is raised, so a handler that reads the
                ' property back sees the new value. The event fires on every assignment, even when
                ' the value is unchanged. It also fires while XmlSerializer sets each element,
                ' though a freshly created instance has no subscribers at that point.
                Me.RaisePropertyChanged("certificadoAnmat")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property dioptria() As String
            Get
                Return Me.dioptriaField
            End Get
            Set
                Me.dioptriaField = value
                Me.RaisePropertyChanged("dioptria")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property gtin() As String
            Get
                Return Me.gtinField
            End Get
            Set
                Me.gtinField = value
                ' gtin, like every other member, carries no format or length check, so any text
                ' the service sends is kept as is.
                Me.RaisePropertyChanged("gtin")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property idProducto() As String
            Get
                Return Me.idProductoField
            End Get
            Set
                Me.idProductoField = value
                Me.RaisePropertyChanged("idProducto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property marca() As String
            Get
                Return Me.marcaField
            End Get
            Set
                Me.marcaField = value
                Me.RaisePropertyChanged("marca")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property modelo() As String
            Get
                Return Me.modeloField
            End Get
            Set
                Me.modeloField = value
                Me.RaisePropertyChanged("modelo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
                Me.RaisePropertyChanged("observacion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property ultimoLoteGtin() As String
            Get
                Return Me.ultimoLoteGtinField
            End Get
            Set
                Me.ultimoLoteGtinField = value
                Me.RaisePropertyChanged("ultimoLoteGtin")
            End Set
        End Property
        
        ''' <summary>
        ''' Held as a String, not a number. Code that converts it must handle both Nothing and
        ''' non-numeric text, since neither is rejected on the way in.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property unidades() As String
            Get
                Return Me.unidadesField
            End Get
            Set
                Me.unidadesField = value
                Me.RaisePropertyChanged("unidades")
            End Set
        End Property
        
        ''' <summary>
        ''' The four vigencia properties are plain strings. Any comparison a caller makes between
        ''' them is by characters unless the caller converts them first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property vigenciaDdeAnmat() As String
            Get
                Return Me.vigenciaDdeAnmatField
            End Get
            Set
                Me.vigenciaDdeAnmatField = value
                Me.RaisePropertyChanged("vigenciaDdeAnmat")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property vigenciaDdeGtin() As String
            Get
                Return Me.vigenciaDdeGtinField
            End Get
            Set
                Me.vigenciaDdeGtinField = value
                Me.RaisePropertyChanged("vigenciaDdeGtin")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property vigenciaHtaAnmat() As String
            Get
                Return Me.vigenciaHtaAnmatField
            End Get
            Set
                Me.vigenciaHtaAnmatField = value
                Me.RaisePropertyChanged("vigenciaHtaAnmat")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property vigenciaHtaGtin() As String
            Get
                Return Me.vigenciaHtaGtinField
            End Get
            Set
                Me.vigenciaHtaGtinField = value
                Me.RaisePropertyChanged("vigenciaHtaGtin")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property dCondicionTrazabilidad() As String
            Get
                Return Me.dCondicionTrazabilidadField
            End Get
            Set
                Me.dCondicionTrazabilidadField = value
                Me.RaisePropertyChanged("dCondicionTrazabilidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property dNombreGenerico() As String
            Get
                Return Me.dNombreGenericoField
            End Get
            Set
                Me.dNombreGenericoField = value
                Me.RaisePropertyChanged("dNombreGenerico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property dSoporteTrazabilidad() As String
            Get
                Return Me.dSoporteTrazabilidadField
            End Get
            Set
                Me.dSoporteTrazabilidadField = value
                Me.RaisePropertyChanged("dSoporteTrazabilidad")
            End Set
        End Property
        
        ''' <summary>
        ''' The event is declared separately in each class, with no shared base. A Visual Basic
        ''' RaiseEvent with no subscribers does nothing, so the setters need no check for attached
        ''' handlers.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Creates a new PropertyChangedEventArgs on each call and passes Me as the sender. Each
        ''' setter passes its property name as a literal string, so renaming a property without
        ''' updating that literal makes listeners receive a name that matches no property. The
        ''' method is Protected, so a derived class can raise the same notification for its own
        ''' members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply envelope that carries a page of productoDTO records. cantPaginas and hay_error are
    ''' value types, each paired with a Specified flag. erroresWS and lstProductos are arrays whose
    ''' items appear as repeated sibling elements, with no wrapper element around them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace] :="http://business.webservice.inssjp.com/")>  _
    Public Class catalogoGTINResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A Long defaults to 0, so this value alone cannot show whether the reply contained a page
        ''' count.
        ''' </summary>
        Private cantPaginasField As Long
        
        ''' <summary>
        ''' Records whether cantPaginas was present. XmlSerializer sets it to True when it reads the
        ''' element, and writes the element only when it is True.
        ''' </summary>
        Private cantPaginasFieldSpecified As Boolean
        
        Private erroresWSField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        Private lstProductosField() As productoDTO
        
        ''' <summary>
        ''' For example, a reply containing &lt;cantPaginas&gt;3&lt;/cantPaginas&gt; leaves
        ''' cantPaginas at 3 and cantPaginasSpecified True. A reply without that element leaves 0
        ''' and False, which is how an absent count is told apart from a real 0.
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
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs it with cantPaginas
        ''' only through the name pattern of member name plus Specified, so renaming either side
        ''' breaks the pairing without any error. Setting cantPaginas by hand does not set this
        ''' flag, so a caller building a response to serialize must set both.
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
        
        ''' <summary>
        ''' Because XmlElement is applied to an array, each webServiceError becomes its own
        ''' erroresWS element directly under the response. IsNullable True writes a Nothing entry as
        ''' an element marked xsi:nil and reads such an element back as a Nothing entry. Callers
        ''' iterating the array must allow for both the array and its items being Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("erroresWS", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property erroresWS() As webServiceError()
            Get
                Return Me.erroresWSField
            End Get
            Set
                Me.erroresWSField = value
                Me.RaisePropertyChanged("erroresWS")
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean defaults to False, so when hay_errorSpecified is False, a False here only
        ''' means the element was absent. hay_error and erroresWS are separate elements, and nothing
        ''' in this class keeps them consistent; a True flag with no entries, or entries with a
        ''' False flag, are both accepted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                Return Me.hay_errorField
            End Get
            Set
                Me.hay_errorField = value
                Me.RaisePropertyChanged("hay_error")
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified pairing as cantPaginasSpecified: it is True only when hay_error was read
        ''' from the XML or set by a caller, and when it is False, hay_error is left out on writing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hay_errorSpecified() As Boolean
            Get
                Return Me.hay_errorFieldSpecified
            End Get
            Set
                Me.hay_errorFieldSpecified = value
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' The last element in the sequence, at Order 3. Each productoDTO is written as a repeated
        ''' lstProductos element, and a Nothing entry is written with xsi:nil because IsNullable is
        ''' True. An empty reply page can therefore show up as a Nothing array, so callers must
        ''' check before taking its Length.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("lstProductos", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property lstProductos() As productoDTO()
            Get
                Return Me.lstProductosField
            End Get
            Set
                Me.lstProductosField = value
                Me.RaisePropertyChanged("lstProductos")
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers attached here hear about every setter call on this envelope only. Changes
        ''' inside the productoDTO or webServiceError items raise their own events, not this one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same raiser pattern as in productoDTO: a new event argument per call, with the name
        ''' supplied as a literal by each setter.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A single error entry with two strings, c_error and d_error, in element order 0 then 1. It
    ''' has no value-type members, so unlike the response envelopes it needs no Specified flags; an
    ''' absent element simply leaves Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace] :="http://business.webservice.inssjp.com/")>  _
    Public Class webServiceError
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Both fields stay Nothing when their elements are absent. Nothing here requires either
        ''' one to be set, or both to be set together.
        ''' </summary>
        Private c_errorField As String
        
        Private d_errorField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property c_error() As String
            Get
                Return Me.c_errorField
            End Get
            Set
                Me.c_errorField = value
                ' The event fires for each assignment, so filling both members raises two
                ' notifications, in the order the setters are called.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Record for one entry of lstAgentes, with twenty-three string members at Order 0 to 22. As in
    ''' productoDTO, every value is kept as unparsed text, including fecha_alta, fecha_baja and
    ''' fecha_ult_modificacion. A missing element leaves Nothing and an empty one leaves an empty
    ''' string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace] :="http://business.webservice.inssjp.com/")>  _
    Public Class agenteDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' All backing fields start as Nothing and receive values only through the setters below.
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
        
        Private fecha_ult_modificacionField As String
        
        ''' <summary>
        ''' gln and gln_principal are independent fields, as are razon_social and
        ''' razon_social_principal. The class neither compares them nor requires the principal
        ''' values to be present.
        ''' </summary>
        Private glnField As String
        
        Private gln_principalField As String
        
        ''' <summary>
        ''' The id_ and nombre_ members for localidad, provincia and tipo_agente are held
        ''' separately. The class does not check that an identifier and its matching name agree, or
        ''' that both are present.
        ''' </summary>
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
        
        Private telefonoField As String
        
        ''' <summary>
        ''' The sequence starts at Order 0 with codigo_postal and ends at Order 22 with telefono. A
        ''' new member needs Order 23, because XmlSerializer rejects a class where only some
        ''' serialized members carry Order.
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
                ' Kept as text, like the other two fecha_ values, so any date arithmetic or
                ' sorting needs a conversion by the caller, which must allow for Nothing or empty
                ' values.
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
        Public Property fecha_ult_modificacion() As String
            Get
                Return Me.fecha_ult_modificacionField
            End Get
            Set
                Me.fecha_ult_modificacionField = value
                Me.RaisePropertyChanged("fecha_ult_modificacion")
            End Set
        End Property
        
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
        ''' Each agenteDTO instance has its own event, separate from the event on the
        ''' catalogoGLNResponse that holds it in lstAgentes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed in must match the property's own name exactly, because listeners
        ''' commonly use it to decide which value to reread.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same envelope shape as catalogoGTINResponse, field for field, except that its last member,
    ''' lstAgentes, carries agenteDTO records. The two classes share no base type, so a change to
    ''' the envelope elements, their Order values or their Specified flags must be made in both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace] :="http://business.webservice.inssjp.com/")>  _
    Public Class catalogoGLNResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Defaults to 0. Only cantPaginasSpecified tells whether that 0 came from the reply.
        ''' </summary>
        Private cantPaginasField As Long
        
        ''' <summary>
        ''' Set True by XmlSerializer when cantPaginas is read; it also controls whether cantPaginas
        ''' is written.
        ''' </summary>
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the error entries in the order their erroresWS elements appeared in the XML.
        ''' </summary>
        Private erroresWSField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the agent records in the order their lstAgentes elements appeared in the XML.
        ''' </summary>
        Private lstAgentesField() As agenteDTO
        
        ''' <summary>
        ''' For example, &lt;cantPaginas&gt;5&lt;/cantPaginas&gt; leaves cantPaginas at 5 and
        ''' cantPaginasSpecified True. If the element is missing, the values are 0 and False.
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
        ''' Paired with cantPaginas only by the Specified name suffix, and excluded from the XML by
        ''' XmlIgnore.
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
        
        ''' <summary>
        ''' Each entry is a separate erroresWS element under the response, and a Nothing entry is
        ''' written with xsi:nil. The array and its items may each be Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("erroresWS", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property erroresWS() As webServiceError()
            Get
                Return Me.erroresWSField
            End Get
            Set
                Me.erroresWSField = value
                Me.RaisePropertyChanged("erroresWS")
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to False. Read it together with hay_errorSpecified to tell an absent flag from
        ''' a real False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                Return Me.hay_errorField
            End Get
            Set
                Me.hay_errorField = value
                Me.RaisePropertyChanged("hay_error")
            End Set
        End Property
        
        ''' <summary>
        ''' When this is False, hay_error is left out of written XML, whatever its value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hay_errorSpecified() As Boolean
            Get
                Return Me.hay_errorFieldSpecified
            End Get
            Set
                Me.hay_errorFieldSpecified = value
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Each agenteDTO becomes its own lstAgentes element at Order 3, after hay_error. Callers
        ''' must check both the array and its entries for Nothing before reading members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("lstAgentes", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property lstAgentes() As agenteDTO()
            Get
                Return Me.lstAgentesField
            End Get
            Set
                Me.lstAgentesField = value
                Me.RaisePropertyChanged("lstAgentes")
            End Set
        End Property
        
        ''' <summary>
        ''' Fires for changes to this envelope's own members only, not for changes inside the
        ''' agenteDTO or webServiceError items.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds the event argument from the literal name that each setter passes in, and uses Me
        ''' as the sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
