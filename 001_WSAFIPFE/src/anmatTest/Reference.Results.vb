' Defines the classes that XmlSerializer maps onto a web service's XML results: a shared base
' holding _id_generado and _is_modificado, two catalogue results and a transactions result, the
' webServiceError entries and the transaction item transaccionPlainWS. Each result carries a page
' count, a list of errores, a hay_error flag and a list of items. On deserialization the
' serializer assigns each property from the unqualified child element of the same name, and every
' setter then raises PropertyChanged with that property's name. Value-type members are paired with
' an XmlIgnore'd Specified flag: the serializer sets the flag when the element is present, and it
' writes the element only when the flag is True, so code building these objects must set both. The
' two catalogue results raise their event through the base class's protected RaisePropertyChanged,
' while the other classes each declare their own.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace anmatTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.mywebservice.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(catalogoGTINResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(catalogoGLNResult))>  _
    Partial Public Class resultadoPersonalizado
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the _id_generado element. Being a Long, it reads 0 when the element was absent, so
        ''' check _id_generadoSpecified before treating 0 as a real id.
        ''' </summary>
        Private _id_generadoField As Long
        
        ''' <summary>
        ''' Set to True by the serializer when _id_generado was present. On output, the element is
        ''' written only while this is True, so assigning _id_generado alone leaves it out of the
        ''' message.
        ''' </summary>
        Private _id_generadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' False is both the default and a legitimate value here, so only
        ''' _is_modificadoFieldSpecified can tell "sent as false" apart from "not sent".
        ''' </summary>
        Private _is_modificadoField As Boolean
        
        ''' <summary>
        ''' Presence flag for _is_modificadoField. It follows the same Specified convention as
        ''' _id_generadoFieldSpecified.
        ''' </summary>
        Private _is_modificadoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _id_generado() As Long
            Get
                Return Me._id_generadoField
            End Get
            Set
                Me._id_generadoField = value
                ' Raised after the field is stored, so a handler that reads the property sees the
                ' new value. There is no equality check, so assigning the same value again still
                ' raises the event.
                Me.RaisePropertyChanged("_id_generado")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _id_generadoSpecified() As Boolean
            Get
                Return Me._id_generadoFieldSpecified
            End Get
            Set
                ' Changing this flag does not touch _id_generadoField. If callers set it True
                ' without assigning the value, the element goes out as 0.
                Me._id_generadoFieldSpecified = value
                Me.RaisePropertyChanged("_id_generadoSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property _is_modificado() As Boolean
            Get
                Return Me._is_modificadoField
            End Get
            Set
                Me._is_modificadoField = value
                ' Raised once for each assignment, including the one the serializer makes while
                ' reading a response.
                Me.RaisePropertyChanged("_is_modificado")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _is_modificadoSpecified() As Boolean
            Get
                Return Me._is_modificadoFieldSpecified
            End Get
            Set
                ' Clearing this flag suppresses the _is_modificado element on output even when
                ' _is_modificadoField is True.
                Me._is_modificadoFieldSpecified = value
                Me.RaisePropertyChanged("_is_modificadoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared only here among the catalogue types, so subscribers to a catalogoGLNResult or
        ''' catalogoGTINResult attach to this event and receive notices for both base and derived
        ''' properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that subclasses can notify through it. The name passed must match the
        ''' public property exactly; listeners compare this string, so a typo or an unmatched rename
        ''' silently stops their updates.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent in Visual Basic does nothing when no handler is attached, so no Nothing
            ' check is needed. A fresh PropertyChangedEventArgs is built on every call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.mywebservice.inssjp.com/")>  _
    Partial Public Class catalogoGLNResult
        Inherits resultadoPersonalizado
        
        ''' <summary>
        ''' Page count taken from the cantPaginas element. It is 0 when the element is absent, so
        ''' read cantPaginasSpecified before relying on it.
        ''' </summary>
        Private cantPaginasField As Long
        
        ''' <summary>
        ''' Presence flag for cantPaginasField, under the same rules as the base class's Specified
        ''' flags.
        ''' </summary>
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each webServiceError appears as a repeated errores element directly under the result,
        ''' with no wrapper element. Because IsNullable is True, an entry can arrive as an
        ''' explicitly nil element, so items may be Nothing. The field has no initializer, so the
        ''' array itself is Nothing until something assigns it.
        ''' </summary>
        Private erroresField() As webServiceError
        
        ''' <summary>
        ''' Kept as its own element. Nothing in this class ties it to erroresField, so readers
        ''' should look at both rather than infer one from the other.
        ''' </summary>
        Private hay_errorField As Boolean
        
        ''' <summary>
        ''' Distinguishes an absent hay_error element from an explicit false, which hay_errorField
        ''' alone cannot do.
        ''' </summary>
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the items of this result, flattened as repeated list elements. It follows the same
        ''' nullable rules as erroresField.
        ''' </summary>
        Private listField() As agentePlain
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                ' Every setter in this class goes through the inherited RaisePropertyChanged, so
                ' its notices reach the base class's PropertyChanged subscribers.
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantPaginasSpecified() As Boolean
            Get
                Return Me.cantPaginasFieldSpecified
            End Get
            Set
                Me.cantPaginasFieldSpecified = value
                ' Like the base-class flags, it changes only the flag and raises its own notice;
                ' it does not touch cantPaginasField.
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                ' Returns the stored array itself. Changing its elements through this reference
                ' alters the result in place and raises no PropertyChanged; only assigning a new
                ' array through the setter notifies.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                ' A notice is raised for the whole array, not for individual entries.
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                ' False is also the value when the element was missing, so pair this with
                ' hay_errorSpecified before concluding there was no error.
                Return Me.hay_errorField
            End Get
            Set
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
                ' Only the flag changes here. hay_errorField keeps whatever value it had.
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As agentePlain()
            Get
                ' Returns the stored array itself, so edits made through it bypass the change
                ' notice raised by the setter.
                Return Me.listField
            End Get
            Set
                Me.listField = value
                ' Raised after listField is replaced, so handlers see the new array.
                Me.RaisePropertyChanged("list")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.mywebservice.inssjp.com/")>  _
    Partial Public Class webServiceError
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Neither error string has a Specified companion or IsNullable, so a Nothing value is
        ''' simply omitted on output, and an absent element leaves the field Nothing.
        ''' </summary>
        Private _c_errorField As String
        
        ''' <summary>
        ''' Paired with _c_errorField in each webServiceError entry. No rule here requires both to
        ''' be filled.
        ''' </summary>
        Private _d_errorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _c_error() As String
            Get
                ' Returns Nothing when the _c_error element was absent from the response.
                Return Me._c_errorField
            End Get
            Set
                Me._c_errorField = value
                ' The literal must stay equal to the property name for bound listeners to react.
                Me.RaisePropertyChanged("_c_error")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property _d_error() As String
            Get
                ' Returns Nothing when the _d_error element was absent from the response.
                Return Me._d_errorField
            End Get
            Set
                Me._d_errorField = value
                ' As with _c_error, a notice is raised even when the text is unchanged.
                Me.RaisePropertyChanged("_d_error")
            End Set
        End Property
        
        ''' <summary>
        ''' webServiceError does not inherit resultadoPersonalizado, so it declares its own event to
        ''' implement INotifyPropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Used only by this class's own setters. It has the same string-matching rule as the base
        ''' class's version.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.mywebservice.inssjp.com/")>  _
    Partial Public Class catalogoGTINResult
        Inherits resultadoPersonalizado
        
        ''' <summary>
        ''' Has the same shape as the field of the same name in catalogoGLNResult. The two classes
        ''' share nothing beyond resultadoPersonalizado, so a change to one must be repeated in the
        ''' other.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds repeated, possibly nil errores elements. It is Nothing until assigned, as in
        ''' catalogoGLNResult.
        ''' </summary>
        Private erroresField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' The only field whose type differs from catalogoGLNResult: the items here are
        ''' medicamentoPlain.
        ''' </summary>
        Private listField() As medicamentoPlain
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                ' Reaches the base class's PropertyChanged through the inherited protected method.
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantPaginasSpecified() As Boolean
            Get
                Return Me.cantPaginasFieldSpecified
            End Get
            Set
                Me.cantPaginasFieldSpecified = value
                ' Setting this flag True with no page count assigned sends 0 as the count.
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                ' Returns the stored array itself, not a copy.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                Return Me.hay_errorField
            End Get
            Set
                Me.hay_errorField = value
                ' Fires on every assignment, whether or not hay_errorSpecified is also set.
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
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As medicamentoPlain()
            Get
                ' Returns Nothing when the result carried no list elements and nothing has
                ' assigned the array.
                Return Me.listField
            End Get
            Set
                Me.listField = value
                ' Raised only when a new array is assigned, not when entries inside it change.
                Me.RaisePropertyChanged("list")
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.mywebservice.inssjp.com/")>  _
    Partial Public Class transaccionesWSResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' transaccionesWSResult inherits Object directly, so it carries no _id_generado or
        ''' _is_modificado elements. Its Order values start the element sequence of the type itself.
        ''' </summary>
        Private cantPaginasField As Long
        
        ''' <summary>
        ''' Presence flag for cantPaginasField under the usual Specified rules.
        ''' </summary>
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds repeated errores elements with no wrapper, where an entry may be an explicit nil.
        ''' The array is Nothing until assigned.
        ''' </summary>
        Private erroresField() As webServiceError
        
        ''' <summary>
        ''' Independent of erroresField, so check both when judging whether a call failed.
        ''' </summary>
        Private hay_errorField As Boolean
        
        ''' <summary>
        ''' Tells an absent hay_error apart from an explicit false.
        ''' </summary>
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the transaccionPlainWS items, flattened as repeated list elements.
        ''' </summary>
        Private listField() As transaccionPlainWS
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                ' Raised through this class's own RaisePropertyChanged, not the one in
                ' resultadoPersonalizado.
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                ' Replacing the array raises one notice. Later edits to its entries raise none.
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As transaccionPlainWS()
            Get
                ' Returns the stored array, so callers share it with this result.
                Return Me.listField
            End Get
            Set
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared here because this class is outside the resultadoPersonalizado hierarchy.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Does nothing when no handler is attached.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.mywebservice.inssjp.com/")>  _
    Partial Public Class transaccionPlainWS
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every member of transaccionPlainWS except the three Long ids is a String with no
        ''' Specified flag. Nothing means the element was absent and keeps it out of any output.
        ''' </summary>
        Private _d_eventoField As String
        
        Private _d_programaField As String
        
        ''' <summary>
        ''' Kept as text, not as a date. No parsing or validation happens here, so the value is
        ''' exactly what the service sent.
        ''' </summary>
        Private _f_eventoField As String
        
        ''' <summary>
        ''' Also text, like _f_evento. Any date handling belongs to the code that reads it.
        ''' </summary>
        Private _f_transaccionField As String
        
        ''' <summary>
        ''' Together with _gln_origenField and the two razon_social fields, these are plain strings
        ''' with no link enforced between them.
        ''' </summary>
        Private _gln_destinoField As String
        
        Private _gln_origenField As String
        
        Private _gtinField As String
        
        ''' <summary>
        ''' The first of three Long members. Each reads 0 when its element is absent, so check its
        ''' Specified flag before trusting 0.
        ''' </summary>
        Private _id_detalle_eventoField As Long
        
        ''' <summary>
        ''' Set by the serializer when _id_detalle_evento was present. It must be True for that
        ''' element to be written.
        ''' </summary>
        Private _id_detalle_eventoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same presence rule as _id_detalle_eventoField.
        ''' </summary>
        Private _id_estadoField As Long
        
        Private _id_estadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same presence rule as the other Long ids.
        ''' </summary>
        Private _id_eventoField As Long
        
        Private _id_eventoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike _id_evento and _id_estado, this id is a String, so it has no Specified flag and
        ''' needs no numeric conversion.
        ''' </summary>
        Private _id_transaccionField As String
        
        ''' <summary>
        ''' Also a String, separate from _id_transaccionField. Nothing here relates the two values.
        ''' </summary>
        Private _id_transaccion_globalField As String
        
        Private _loteField As String
        
        Private _n_facturaField As String
        
        Private _n_remitoField As String
        
        Private _nombreField As String
        
        ''' <summary>
        ''' Text, like _loteField. Leading zeros or letters are kept as sent.
        ''' </summary>
        Private _numero_serialField As String
        
        Private _razon_social_destinoField As String
        
        Private _razon_social_origenField As String
        
        ''' <summary>
        ''' Kept as raw text, like the other date-like fields.
        ''' </summary>
        Private _vencimientoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _d_evento() As String
            Get
                Return Me._d_eventoField
            End Get
            Set
                Me._d_eventoField = value
                ' The element order runs from Order 0 here to Order 19 on _vencimiento, and the
                ' serializer writes the elements in that sequence. Inserting a member means
                ' renumbering the ones after it.
                Me.RaisePropertyChanged("_d_evento")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property _d_programa() As String
            Get
                Return Me._d_programaField
            End Get
            Set
                Me._d_programaField = value
                Me.RaisePropertyChanged("_d_programa")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property _f_evento() As String
            Get
                Return Me._f_eventoField
            End Get
            Set
                Me._f_eventoField = value
                Me.RaisePropertyChanged("_f_evento")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property _f_transaccion() As String
            Get
                Return Me._f_transaccionField
            End Get
            Set
                Me._f_transaccionField = value
                Me.RaisePropertyChanged("_f_transaccion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property _gln_destino() As String
            Get
                Return Me._gln_destinoField
            End Get
            Set
                Me._gln_destinoField = value
                Me.RaisePropertyChanged("_gln_destino")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property _gln_origen() As String
            Get
                Return Me._gln_origenField
            End Get
            Set
                Me._gln_origenField = value
                Me.RaisePropertyChanged("_gln_origen")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property _gtin() As String
            Get
                Return Me._gtinField
            End Get
            Set
                Me._gtinField = value
                Me.RaisePropertyChanged("_gtin")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property _id_detalle_evento() As Long
            Get
                Return Me._id_detalle_eventoField
            End Get
            Set
                Me._id_detalle_eventoField = value
                ' Assigning this does not set _id_detalle_eventoSpecified. The value is written
                ' only once that flag is also True.
                Me.RaisePropertyChanged("_id_detalle_evento")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _id_detalle_eventoSpecified() As Boolean
            Get
                Return Me._id_detalle_eventoFieldSpecified
            End Get
            Set
                Me._id_detalle_eventoFieldSpecified = value
                ' Raises its own notice, separate from the one raised for _id_detalle_evento.
                Me.RaisePropertyChanged("_id_detalle_eventoSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property _id_estado() As Long
            Get
                Return Me._id_estadoField
            End Get
            Set
                Me._id_estadoField = value
                ' Assigning a non-zero value still leaves the element unsent unless
                ' _id_estadoSpecified is set.
                Me.RaisePropertyChanged("_id_estado")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _id_estadoSpecified() As Boolean
            Get
                Return Me._id_estadoFieldSpecified
            End Get
            Set
                Me._id_estadoFieldSpecified = value
                Me.RaisePropertyChanged("_id_estadoSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property _id_evento() As Long
            Get
                Return Me._id_eventoField
            End Get
            Set
                Me._id_eventoField = value
                ' Same pairing rule as _id_estado: set _id_eventoSpecified as well when building
                ' outgoing data.
                Me.RaisePropertyChanged("_id_evento")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _id_eventoSpecified() As Boolean
            Get
                Return Me._id_eventoFieldSpecified
            End Get
            Set
                Me._id_eventoFieldSpecified = value
                Me.RaisePropertyChanged("_id_eventoSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property _id_transaccion() As String
            Get
                Return Me._id_transaccionField
            End Get
            Set
                Me._id_transaccionField = value
                ' A String id, so there is no companion flag to maintain.
                Me.RaisePropertyChanged("_id_transaccion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property _id_transaccion_global() As String
            Get
                Return Me._id_transaccion_globalField
            End Get
            Set
                Me._id_transaccion_globalField = value
                Me.RaisePropertyChanged("_id_transaccion_global")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property _lote() As String
            Get
                Return Me._loteField
            End Get
            Set
                Me._loteField = value
                Me.RaisePropertyChanged("_lote")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property _n_factura() As String
            Get
                Return Me._n_facturaField
            End Get
            Set
                Me._n_facturaField = value
                Me.RaisePropertyChanged("_n_factura")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property _n_remito() As String
            Get
                Return Me._n_remitoField
            End Get
            Set
                Me._n_remitoField = value
                Me.RaisePropertyChanged("_n_remito")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property _nombre() As String
            Get
                Return Me._nombreField
            End Get
            Set
                Me._nombreField = value
                Me.RaisePropertyChanged("_nombre")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property _numero_serial() As String
            Get
                Return Me._numero_serialField
            End Get
            Set
                Me._numero_serialField = value
                Me.RaisePropertyChanged("_numero_serial")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property _razon_social_destino() As String
            Get
                Return Me._razon_social_destinoField
            End Get
            Set
                Me._razon_social_destinoField = value
                Me.RaisePropertyChanged("_razon_social_destino")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property _razon_social_origen() As String
            Get
                Return Me._razon_social_origenField
            End Get
            Set
                Me._razon_social_origenField = value
                Me.RaisePropertyChanged("_razon_social_origen")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property _vencimiento() As String
            Get
                Return Me._vencimientoField
            End Get
            Set
                Me._vencimientoField = value
                ' The last element in the sequence, at Order 19.
                Me.RaisePropertyChanged("_vencimiento")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared here because transaccionPlainWS inherits Object directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Does nothing when no handler is attached. A new PropertyChangedEventArgs is created
            ' on every call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
