' Defines the XML-serializable result types exchanged with the web service through XmlSerializer:
' a base type resultadoPersonalizado with one Long and one Boolean element, the two catalogue
' results catalogoGLNResult and catalogoGTINResult built on it, the standalone
' transaccionesWSResult, the error entry webServiceError and the row type transaccionPlainWS.
' Every class keeps its values in private fields behind public properties whose setters store the
' value and then raise PropertyChanged through a protected helper, so bound views see each
' assignment. Optional value-type elements are paired with an XmlIgnore'd ...Specified Boolean
' that the serializer checks before writing and sets after reading, so the value and its flag must
' be kept in step. The XmlInclude attributes on the base let a member typed as
' resultadoPersonalizado carry either catalogue result, written and read back with xsi:type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace anmat
    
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
        ''' Backing field for _id_generado; it defaults to 0 until it is assigned or read from XML,
        ''' and 0 is indistinguishable from a received 0 unless the Specified flag is checked.
        ''' </summary>
        Private _id_generadoField As Long
        
        ''' <summary>
        ''' Tells XmlSerializer whether _id_generado is written; it stays False on a fresh instance,
        ''' so a value set without also setting this flag never reaches the XML.
        ''' </summary>
        Private _id_generadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing field for _is_modificado; a Boolean defaults to False, so an absent element and
        ''' an explicit false read the same unless the flag below is consulted.
        ''' </summary>
        Private _is_modificadoField As Boolean
        
        ''' <summary>
        ''' Presence flag for _is_modificado, following the same ...Specified naming rule that
        ''' XmlSerializer matches by name, so renaming either property breaks the pairing.
        ''' </summary>
        Private _is_modificadoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _id_generado() As Long
            Get
                Return Me._id_generadoField
            End Get
            Set
                ' The setter does not compare old and new values, so assigning the same value
                ' again still raises PropertyChanged.
                Me._id_generadoField = value
                ' The string must match the property name exactly, because listeners match on it;
                ' renaming the property without editing this literal silently stops updates for
                ' it.
                Me.RaisePropertyChanged("_id_generado")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _id_generadoSpecified() As Boolean
            Get
                ' Read by XmlSerializer before writing: with _id_generado = 42 and this False, no
                ' _id_generado element is emitted; after reading XML that contains the element the
                ' serializer sets this to True.
                Return Me._id_generadoFieldSpecified
            End Get
            Set
                ' Setting this flag is a separate step from setting the value and raises its own
                ' change notification, so filling one optional field produces two events.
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
                ' Storing the value does not touch _is_modificadoSpecified; a caller that wants
                ' false or true actually sent must set that flag as well.
                Me._is_modificadoField = value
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
                ' When XML without an _is_modificado element is read, this stays False and
                ' _is_modificado keeps its default False.
                Me._is_modificadoFieldSpecified = value
                Me.RaisePropertyChanged("_is_modificadoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Declaring the event makes VB create a hidden delegate field named PropertyChangedEvent,
        ''' which RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so the two derived catalogue results can notify through this class's event,
        ''' since VB only lets the declaring class raise an event; all their setters route through
        ''' here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the check and the call cannot leave a Nothing delegate to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the call is skipped, so setters work
            ' the same during deserialization when nothing is attached.
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is always this instance, including when the setter belongs to a
                ' derived class, so listeners get the derived object.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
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
        ''' Backing field for cantPaginas; as a Long it defaults to 0, and whether 0 was actually
        ''' received is only visible through cantPaginasSpecified.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array of error entries; it stays Nothing unless assigned or filled from XML, so readers
        ''' should check for Nothing before indexing.
        ''' </summary>
        Private erroresField() As webServiceError
        
        ''' <summary>
        ''' Backing field for hay_error, paired with hay_errorFieldSpecified because a Boolean
        ''' cannot itself record absence.
        ''' </summary>
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the agentePlain rows; this is the only member where catalogoGLNResult differs from
        ''' catalogoGTINResult.
        ''' </summary>
        Private listField() As agentePlain
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                ' Together with the inherited base members, this class's elements are written
                ' after the base's _id_generado and _is_modificado, since XmlSerializer emits
                ' base-class members first and Order only ranks members within one class.
                Me.cantPaginasField = value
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
                ' Example: reading XML that carries a cantPaginas element of 3 gives cantPaginas =
                ' 3 and this flag True; reading XML without it gives 0 and False.
                Me.cantPaginasFieldSpecified = value
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                ' Returns the stored array reference itself, so changing an element through it
                ' raises no PropertyChanged; only assigning a new array through the setter
                ' notifies.
                Return Me.erroresField
            End Get
            Set
                ' Each array item is written as its own errores element directly under the parent
                ' with no wrapper, and because IsNullable is True a Nothing item is written as a
                ' nil element rather than skipped.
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
                ' The setter does not consult errores; keeping hay_error consistent with the
                ' errores array is left to whoever fills the object.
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
                ' Reading XML that lacks hay_error leaves this False and hay_error at False, so a
                ' caller needs this flag to tell "no error reported" from "field absent".
                Me.hay_errorFieldSpecified = value
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As agentePlain()
            Get
                Return Me.listField
            End Get
            Set
                ' Assigning Nothing clears the rows and, on serialization, writes no list elements
                ' at all.
                Me.listField = value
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
        ''' Error entry fields are plain strings; as reference types without IsNullable, a Nothing
        ''' value is simply omitted from the XML, so no Specified flag is needed.
        ''' </summary>
        Private _c_errorField As String
        
        Private _d_errorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _c_error() As String
            Get
                Return Me._c_errorField
            End Get
            Set
                ' Stored as given with no trimming or validation, so any text the service sends
                ' reaches callers unchanged.
                Me._c_errorField = value
                Me.RaisePropertyChanged("_c_error")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property _d_error() As String
            Get
                Return Me._d_errorField
            End Get
            Set
                Me._d_errorField = value
                Me.RaisePropertyChanged("_d_error")
            End Set
        End Property
        
        ''' <summary>
        ''' webServiceError does not derive from resultadoPersonalizado, so it declares its own
        ''' event and helper rather than inheriting them.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy pattern as the base class, guarding against a handler being removed
            ' between the Nothing check and the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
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
        ''' Backing field for cantPaginas; this class has the same members and element order as
        ''' catalogoGLNResult except that the list elements hold medicamentoPlain.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Error entries for this result; Nothing until assigned or read from XML.
        ''' </summary>
        Private erroresField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Rows of medicamentoPlain, serialized as repeated list elements with nil written for
        ''' Nothing items.
        ''' </summary>
        Private listField() As medicamentoPlain
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                ' The notification goes through the inherited RaisePropertyChanged, so listeners
                ' attached via the base's event receive it.
                Me.cantPaginasField = value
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
                ' Setting cantPaginas alone is not enough for it to be sent; this flag must also
                ' be True.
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
                ' Replaces the array reference; the previous array is not copied or cleared.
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
                ' The serializer sets this True only when an hay_error element was present in the
                ' read XML.
                Me.hay_errorFieldSpecified = value
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As medicamentoPlain()
            Get
                Return Me.listField
            End Get
            Set
                ' The getter hands back this same reference, so edits to its elements bypass
                ' change notification.
                Me.listField = value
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
        ''' Backing field for cantPaginas; transaccionesWSResult has the same element layout as the
        ''' catalogue results but does not inherit resultadoPersonalizado, so it carries no
        ''' _id_generado or _is_modificado and cannot be used where that base type is expected.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Error entries shared in shape with the other results through webServiceError.
        ''' </summary>
        Private erroresField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Rows of transaccionPlainWS; Nothing until set or read.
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
                ' Raised through this class's own helper below, since this class has no base that
                ' supplies one.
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
                ' Written as repeated errores elements in Order 1, after cantPaginas and before
                ' hay_error.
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
                ' Same ...Specified rule as the other results: False on a new instance, set True
                ' by the serializer when the element is read.
                Me.hay_errorFieldSpecified = value
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As transaccionPlainWS()
            Get
                Return Me.listField
            End Get
            Set
                ' Replacing the array raises a single notification regardless of how many rows
                ' changed.
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
        
        ''' <summary>
        ''' Own event declaration, creating the hidden PropertyChangedEvent field read by the helper
        ''' below.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Local copy of the delegate so the Nothing check and the invocation see the same
            ' value.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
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
        ''' All text fields of a row are kept as String, so values that look like numbers or dates
        ''' are passed through without parsing; converting them is left to the caller.
        ''' </summary>
        Private _d_eventoField As String
        
        Private _d_programaField As String
        
        Private _f_eventoField As String
        
        Private _f_transaccionField As String
        
        Private _gln_destinoField As String
        
        Private _gln_origenField As String
        
        Private _gtinField As String
        
        ''' <summary>
        ''' Only the three Long members of this type need presence flags; the String members are
        ''' left out of the XML when Nothing.
        ''' </summary>
        Private _id_detalle_eventoField As Long
        
        ''' <summary>
        ''' Presence flag for _id_detalle_evento; without it set True, even a non-zero value is not
        ''' serialized.
        ''' </summary>
        Private _id_detalle_eventoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing field for _id_estado, defaulting to 0 like the other Long members.
        ''' </summary>
        Private _id_estadoField As Long
        
        Private _id_estadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing field for _id_evento, paired with _id_eventoFieldSpecified below.
        ''' </summary>
        Private _id_eventoField As Long
        
        Private _id_eventoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as a String although other identifiers in this type are Long, so no numeric
        ''' conversion is applied to it.
        ''' </summary>
        Private _id_transaccionField As String
        
        Private _id_transaccion_globalField As String
        
        Private _loteField As String
        
        Private _n_facturaField As String
        
        Private _n_remitoField As String
        
        Private _nombreField As String
        
        Private _numero_serialField As String
        
        Private _razon_social_destinoField As String
        
        Private _razon_social_origenField As String
        
        ''' <summary>
        ''' Last of the twenty serialized members; Order values 0 to 19 fix the element sequence in
        ''' the field order of this class.
        ''' </summary>
        Private _vencimientoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _d_evento() As String
            Get
                Return Me._d_eventoField
            End Get
            Set
                ' Each String setter here stores the reference as is, including Nothing, and
                ' notifies once.
                Me._d_eventoField = value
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
                ' Assigning this Long does not set _id_detalle_eventoSpecified; both must be set
                ' for the element to be written.
                Me._id_detalle_eventoField = value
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
                ' Example: a row read from XML containing an _id_detalle_evento element of 7 has
                ' _id_detalle_evento = 7 and this flag True; without that element it has 0 and
                ' False.
                Me._id_detalle_eventoFieldSpecified = value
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
                ' Checked by the serializer before emitting _id_estado, and set by it when the
                ' element is read.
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
                ' Same pairing rule for _id_evento: value and flag are independent properties,
                ' each raising its own event.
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
                ' Order 10 places this element right after _id_evento in the written XML.
                Me._id_transaccionField = value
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
                ' Stored without any format check, so whatever text form the service uses reaches
                ' callers unchanged.
                Me._vencimientoField = value
                Me.RaisePropertyChanged("_vencimiento")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared here because transaccionPlainWS stands alone, with no base supplying the event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every setter in this class with the property's own name as a string literal.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Invoked synchronously on the thread that ran the setter, so handlers run before
                ' the setter returns.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
