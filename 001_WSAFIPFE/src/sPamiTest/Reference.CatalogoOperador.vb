' Defines the objects that XmlSerializer maps to and from a SOAP service's XML messages: two
' result shapes deriving from resultadoPersonalizado, an error entry type, an operador record and
' an operadorResult wrapper. Each class keeps private backing fields behind public properties.
' Every setter stores the value and then raises PropertyChanged with the property's name, so
' listeners see every assignment, including assignments the serializer makes while reading a
' response. Each value-type member has a matching ...Specified flag, which the serializer checks
' when writing and sets when reading; this tells an absent element apart from a default 0 or
' False. Order values fix the element sequence within each class.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sPamiTest
    
    ''' <summary>
    ''' The XmlInclude entries let XmlSerializer write and read catalogoGLNResult and
    ''' catalogoGTINResult through a resultadoPersonalizado reference, with xsi:type carrying the
    ''' concrete type. Any further subclass that is used this way must also be listed here. Base
    ''' members are written before a subclass's own members, so _id_generado and _is_modificado come
    ''' ahead of the subclass's Order 0 element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(catalogoGLNResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(catalogoGTINResult))>  _
    Public Class resultadoPersonalizado
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Stays 0 until it is assigned, so only _id_generadoFieldSpecified shows whether the
        ''' element was actually present.
        ''' </summary>
        Private _id_generadoField As Long
        
        ''' <summary>
        ''' While this is False, XmlSerializer omits the _id_generado element on write, even if the
        ''' value is nonzero. After a read, it is True only if the element appeared.
        ''' </summary>
        Private _id_generadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to False, which cannot be told apart from an explicit False without
        ''' _is_modificadoFieldSpecified.
        ''' </summary>
        Private _is_modificadoField As Boolean
        
        Private _is_modificadoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _id_generado() As Long
            Get
                ' Returns the stored value without checking the Specified flag. A missing element
                ' and a real 0 both read back as 0 here.
                Return Me._id_generadoField
            End Get
            Set
                ' Assigning the value does not set _id_generadoSpecified. A caller building a
                ' request must set both, or the value is dropped from the XML.
                Me._id_generadoField = value
                ' Raised after the store, so a handler that reads the property sees the new value.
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
                ' The flag raises its own notification under the name "_id_generadoSpecified",
                ' separate from the value's notification.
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
                ' As with _id_generado, _is_modificadoSpecified must also be set True for this
                ' value to be serialized.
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
                ' A reader that finds no _is_modificado element leaves this False.
                Me._is_modificadoFieldSpecified = value
                Me.RaisePropertyChanged("_is_modificadoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' If no handler is attached, RaiseEvent does nothing and throws no exception.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so the two subclasses raise notifications through this instance's
        ''' PropertyChanged event. The name is passed as a string literal, so a renamed property
        ''' needs its literal updated too, or listeners keyed on the name stop matching.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Fires on every set, even when the new value equals the old one.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class catalogoGLNResult
        Inherits resultadoPersonalizado
        
        ''' <summary>
        ''' This Long is emitted only when cantPaginasSpecified is True.
        ''' </summary>
        Private cantPaginasField As Long
        
        ''' <summary>
        ''' Tells an absent cantPaginas element apart from a real 0 after a read.
        ''' </summary>
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' The array carries an XmlElement attribute rather than an array wrapper. Each entry is
        ''' therefore written as a sibling "errores" element with no enclosing element. A null array
        ''' writes nothing, and IsNullable writes a null entry as an xsi:nil element.
        ''' </summary>
        Private erroresField() As webServiceError
        
        ''' <summary>
        ''' Defaults to False. The paired Specified flag separates an explicit False from a missing
        ''' element.
        ''' </summary>
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the same unwrapped, repeated-element layout as errores, under the element name
        ''' "list".
        ''' </summary>
        Private listField() As agentePlain
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                ' Callers should check cantPaginasSpecified first, since an absent element also
                ' yields 0.
                Return Me.cantPaginasField
            End Get
            Set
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
                Me.cantPaginasFieldSpecified = value
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                ' Returns the array itself. Changing an entry in place raises no PropertyChanged;
                ' only reassigning the property does.
                Return Me.erroresField
            End Get
            Set
                ' A read with no "errores" elements leaves this Nothing, not an empty array, so
                ' callers must check for Nothing before iterating.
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
                ' As with cantPaginas, hay_errorSpecified must be True for this value to reach the
                ' XML.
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
        Public Property list() As agentePlain()
            Get
                ' Nothing when the message held no "list" elements.
                Return Me.listField
            End Get
            Set
                ' Replaces the whole array reference. Any listener holding the old array keeps the
                ' old contents.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class webServiceError
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private _c_errorField As String
        
        Private _d_errorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _c_error() As String
            Get
                Return Me._c_errorField
            End Get
            Set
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class catalogoGTINResult
        Inherits resultadoPersonalizado
        
        ''' <summary>
        ''' Mirrors catalogoGLNResult member for member. The two classes share no declaration of
        ''' these members, so a layout change must be made in both.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written as sibling "errores" elements with no wrapper. Null entries become xsi:nil
        ''' because of IsNullable.
        ''' </summary>
        Private erroresField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Differs from catalogoGLNResult only in element type: the "list" entries hold
        ''' productoPlain.
        ''' </summary>
        Private listField() As productoPlain
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                ' Returns 0 both for an absent element and for a real 0; cantPaginasSpecified
                ' tells the two apart.
                Return Me.cantPaginasField
            End Get
            Set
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
                ' Reassigning raises "errores"; editing entries in place does not.
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                ' Check hay_errorSpecified to know whether the response actually carried this
                ' flag.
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
        Public Property list() As productoPlain()
            Get
                ' Nothing when no "list" elements were read.
                Return Me.listField
            End Get
            Set
                ' Stores the caller's array reference as given.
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class operador
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Reference-type strings need no Specified flag. A null value is simply left out on write
        ''' and stays Nothing when the element is absent on read.
        ''' </summary>
        Private cuitField As String
        
        Private estadoDescripcionField As String
        
        ''' <summary>
        ''' Kept as a String with no date parsing, so its format is whatever text the message
        ''' carries.
        ''' </summary>
        Private fechaVigenciaField As String
        
        ''' <summary>
        ''' SByte holds -128 to 127. It is written only when incriptoSpecified is True.
        ''' </summary>
        Private incriptoField As SByte
        
        ''' <summary>
        ''' Separates a missing incripto element from a real 0.
        ''' </summary>
        Private incriptoFieldSpecified As Boolean
        
        Private razonSocialField As String
        
        Private rnpqField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cuit() As String
            Get
                ' Nothing if the response omitted cuit.
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property estadoDescripcion() As String
            Get
                Return Me.estadoDescripcionField
            End Get
            Set
                Me.estadoDescripcionField = value
                Me.RaisePropertyChanged("estadoDescripcion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property fechaVigencia() As String
            Get
                Return Me.fechaVigenciaField
            End Get
            Set
                Me.fechaVigenciaField = value
                Me.RaisePropertyChanged("fechaVigencia")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property incripto() As SByte
            Get
                ' Returns 0 for an absent element too, so check incriptoSpecified first.
                Return Me.incriptoField
            End Get
            Set
                ' A caller building a request must also set incriptoSpecified, or this value is
                ' not serialized.
                Me.incriptoField = value
                Me.RaisePropertyChanged("incripto")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property incriptoSpecified() As Boolean
            Get
                Return Me.incriptoFieldSpecified
            End Get
            Set
                Me.incriptoFieldSpecified = value
                Me.RaisePropertyChanged("incriptoSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property razonSocial() As String
            Get
                ' Nothing if razonSocial was absent.
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
                Me.RaisePropertyChanged("razonSocial")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property rnpq() As String
            Get
                ' Nothing if rnpq was absent.
                Return Me.rnpqField
            End Get
            Set
                Me.rnpqField = value
                Me.RaisePropertyChanged("rnpq")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared separately in each root class, because these types do not share the
        ''' resultadoPersonalizado base.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Fires on every set, with the property name passed as a literal.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class operadorResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unlike the catalogo results, operadorResult does not derive from resultadoPersonalizado.
        ''' It has no _id_generado or _is_modificado members and cannot be handled through that base
        ''' type.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Errors here are plain strings, not webServiceError entries. Each one is written as a
        ''' sibling "errores" element.
        ''' </summary>
        Private erroresField() As String
        
        ''' <summary>
        ''' This flag is named hayError, not hay_error as in the catalogo results, and that name is
        ''' the XML element name.
        ''' </summary>
        Private hayErrorField As Boolean
        
        Private hayErrorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each operador is written as a repeated "operadores" element with no wrapper. Null
        ''' entries appear as xsi:nil.
        ''' </summary>
        Private operadoresField() As operador
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                ' An absent element also reads as 0, so check cantPaginasSpecified.
                Return Me.cantPaginasField
            End Get
            Set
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
                Me.cantPaginasFieldSpecified = value
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As String()
            Get
                ' Nothing when the message carried no "errores" elements.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hayError() As Boolean
            Get
                ' Check hayErrorSpecified before trusting a False value.
                Return Me.hayErrorField
            End Get
            Set
                Me.hayErrorField = value
                Me.RaisePropertyChanged("hayError")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hayErrorSpecified() As Boolean
            Get
                Return Me.hayErrorFieldSpecified
            End Get
            Set
                Me.hayErrorFieldSpecified = value
                Me.RaisePropertyChanged("hayErrorSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("operadores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property operadores() As operador()
            Get
                ' Returns the stored array. In-place edits raise no notification.
                Return Me.operadoresField
            End Get
            Set
                ' Only reassignment raises "operadores".
                Me.operadoresField = value
                Me.RaisePropertyChanged("operadores")
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by every setter in this class through RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Passes this instance as the sender, with the literal property name as the argument.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
