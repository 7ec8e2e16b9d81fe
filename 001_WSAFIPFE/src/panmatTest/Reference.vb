' Defines the XML shapes used to carry a catalog query result: a response object holding a Long
' count, a Boolean flag, an array of webServiceError entries and an array of agenteDTO records.
' XmlSerializer builds these objects from a message by calling each public property setter,
' matching child elements in the sequence fixed by each Order value, and writes them back in that
' same sequence. Every setter first stores the value in a private backing field and then calls its
' own class's RaisePropertyChanged, so listeners hear about each member as deserialization fills
' it. The three classes share no state; the response only holds arrays of the other two, and each
' class raises its own events.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace panmatTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Partial Public Class webServiceError
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for c_error. XmlSerializer ignores private fields and goes through the
        ''' public property, so values arrive here only by way of the setter.
        ''' </summary>
        Private c_errorField As String
        
        ''' <summary>
        ''' Backing store for d_error, filled the same way as c_errorField; with no d_error element
        ''' in the message it stays Nothing.
        ''' </summary>
        Private d_errorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property c_error() As String
            Get
                Return Me.c_errorField
            End Get
            Set
                ' The field is assigned before the event fires, so a handler that reads c_error
                ' inside its callback already sees the new value.
                Me.c_errorField = value
                ' Raised on every assignment, even when the new value equals the old one, and on
                ' each assignment XmlSerializer makes while reading. The string must match the
                ' property name exactly, or bound listeners will not refresh this member.
                Me.RaisePropertyChanged("c_error")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property d_error() As String
            Get
                Return Me.d_errorField
            End Get
            Set
                ' A Nothing value is stored as is and still raises the event; nothing here trims,
                ' checks or rejects the text.
                Me.d_errorField = value
                Me.RaisePropertyChanged("d_error")
            End Set
        End Property
        
        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<remarks/>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the event's hidden backing delegate into a local. The null test and the call
            ' then use the same delegate, even if another thread removes a handler between the two
            ' steps.
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Nothing here means no handler is attached, so the call is skipped instead of
            ' invoking a null delegate.
            If (Not (changedHandler) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread. A handler that throws makes
                ' the property assignment appear to fail, even though the backing field has
                ' already been updated.
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Partial Public Class agenteDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every agenteDTO field is a String, including those whose names look like dates or
        ''' identifiers. Values pass through as raw text with no parsing, format check or range
        ''' check: a missing element leaves the field Nothing, while an empty element gives an empty
        ''' string.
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
        
        Private telefonoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigo_postal() As String
            Get
                ' Order 0 through 22 on these properties fixes the element sequence. Once any
                ' member carries an Order, XmlSerializer requires one on every serialized member,
                ' so a new property needs its own unused number. Renumbering changes the sequence
                ' written and expected.
                Return Me.codigo_postalField
            End Get
            Set
                ' Store-then-notify, as in webServiceError. Each of the twenty-three setters below
                ' follows this same two-step pattern with its own property name.
                Me.codigo_postalField = value
                Me.RaisePropertyChanged("codigo_postal")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property fecha_alta() As String
            Get
                ' Held as text, so a caller that needs a date must parse this itself and handle
                ' Nothing or an unexpected format at that point.
                Return Me.fecha_altaField
            End Get
            Set
                ' No conversion happens on assignment, so whatever text a caller or the serializer
                ' supplies is sent back out unchanged.
                Me.fecha_altaField = value
                Me.RaisePropertyChanged("fecha_alta")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property telefono() As String
            Get
                ' Last member in the sequence at Order 22; an element appended after it in the
                ' message would not map to any property here.
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
                Me.RaisePropertyChanged("telefono")
            End Set
        End Property
        
        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<remarks/>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The same copy-then-invoke pattern as in webServiceError. This class keeps its own
            ' event, so a subscriber on a response object is not told about changes made inside
            ' the agenteDTO items it holds.
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Partial Public Class catalogoGLNResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A Long defaults to 0, so without cantPaginasSpecified a missing element and an explicit
        ''' 0 look identical here.
        ''' </summary>
        Private cantPaginasField As Long
        
        ''' <summary>
        ''' Follows XmlSerializer's name-plus-Specified convention. When reading, it becomes True
        ''' only if a cantPaginas element was present. When writing, cantPaginas is emitted only
        ''' while this is True, so code that builds a response must set both the value and this
        ''' flag.
        ''' </summary>
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Filled from repeated erroresWS elements placed directly in the response, with no
        ''' wrapping element. The property can hold Nothing as well as an array, so callers should
        ''' test for Nothing before reading Length or looping.
        ''' </summary>
        Private erroresWSField() As webServiceError
        
        ''' <summary>
        ''' Boolean defaults to False, which is also the value read when the element is absent;
        ''' hay_errorSpecified is what tells the two cases apart.
        ''' </summary>
        Private hay_errorField As Boolean
        
        ''' <summary>
        ''' Same Specified convention as cantPaginasFieldSpecified. For example, a message with no
        ''' hay_error element leaves hay_error False and this flag False, while an explicit false
        ''' element leaves hay_error False and this flag True.
        ''' </summary>
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like erroresWSField, filled from repeated lstAgentes elements with no wrapper, and it
        ''' may be Nothing, so callers should check before indexing.
        ''' </summary>
        Private lstAgentesField() As agenteDTO
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                ' Assigning cantPaginas alone does not set cantPaginasSpecified. A value set in
                ' code but left unflagged is silently left out when serialized.
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantPaginasSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself. XmlSerializer still finds it by
                ' its name to decide whether cantPaginas was present or should be written.
                Return Me.cantPaginasFieldSpecified
            End Get
            Set
                Me.cantPaginasFieldSpecified = value
                ' The Specified flags notify like ordinary properties, so a listener gets two
                ' events when code sets a value and then its flag.
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("erroresWS", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property erroresWS() As webServiceError()
            Get
                Return Me.erroresWSField
            End Get
            Set
                ' IsNullable lets a Nothing entry inside the array be written as an element marked
                ' xsi:nil instead of being dropped. On reading, such an element yields a Nothing
                ' entry, so loops over erroresWS should allow for empty slots.
                Me.erroresWSField = value
                Me.RaisePropertyChanged("erroresWS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                Return Me.hay_errorField
            End Get
            Set
                ' Only the flag itself is stored. Nothing here compares it against erroresWS, so a
                ' True flag with no error entries, or the reverse, is kept exactly as received.
                Me.hay_errorField = value
                Me.RaisePropertyChanged("hay_error")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hay_errorSpecified() As Boolean
            Get
                Return Me.hay_errorFieldSpecified
            End Get
            Set
                Me.hay_errorFieldSpecified = value
                ' Must be True for hay_error to be written. Setting hay_error to True while this
                ' stays False sends no flag at all.
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("lstAgentes", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property lstAgentes() As agenteDTO()
            Get
                Return Me.lstAgentesField
            End Get
            Set
                ' Replacing the array raises one notification for the property. Changing an
                ' element inside the existing array raises none, since only this setter notifies.
                Me.lstAgentesField = value
                Me.RaisePropertyChanged("lstAgentes")
            End Set
        End Property
        
        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<remarks/>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaisePropertyChanged is Protected, so another partial declaration of this class or a
            ' subclass can raise notifications for extra members through this same null-checked
            ' path.
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (changedHandler) Is Nothing) Then
                ' The sender is the response object itself, and the args carry only the property
                ' name, so a handler that needs the new value must read it back from the sender.
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
