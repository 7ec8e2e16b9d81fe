' Defines the data types that XmlSerializer maps to and from XML in the service's namespace:
' catalogue results carrying product or agentePlain lists, operator lookups and error records.
' Each class is read and written through its public properties. Each Order value fixes the
' sequence of elements, and each hidden ...Specified flag decides whether a value-type element
' appears. Every setter stores its value and then raises PropertyChanged, so bound views see every
' assignment, including those made while deserializing. Option Strict is off, so this file allows
' late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sPami
    
    ''' <summary>
    ''' Holds three string elements. DebuggerStepThrough makes the debugger step over these
    ''' accessors, so a breakpoint must be set inside them to stop there. DesignerCategory("code")
    ''' makes Visual Studio open the class in code view. XmlType places the type in the service
    ''' namespace, while the Unqualified form on each member writes child elements with no namespace
    ''' of their own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class sustanciaPlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Nothing until set, and XmlSerializer writes no element for a Nothing string here,
        ''' because the element is not marked IsNullable.
        ''' </summary>
        Private c_sustanciaField As String
        
        Private d_sustanciaField As String
        
        ''' <summary>
        ''' Kept as text exactly as received, with no numeric parsing, so callers must convert and
        ''' validate it themselves.
        ''' </summary>
        Private porcentajeField As String
        
        ''' <summary>
        ''' Orders 0 to 2 fix the element sequence c_sustancia, d_sustancia, porcentaje. Once one
        ''' member of a type uses Order, XmlSerializer requires it on every serialized member, so a
        ''' new property here needs Order 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property c_sustancia() As String
            Get
                Return Me.c_sustanciaField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads the
                ' property already sees the new value.
                Me.c_sustanciaField = value
                ' Raised on every set, even when the value is unchanged, because there is no
                ' equality check.
                Me.RaisePropertyChanged("c_sustancia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property d_sustancia() As String
            Get
                Return Me.d_sustanciaField
            End Get
            Set
                Me.d_sustanciaField = value
                Me.RaisePropertyChanged("d_sustancia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property porcentaje() As String
            Get
                Return Me.porcentajeField
            End Get
            Set
                Me.porcentajeField = value
                Me.RaisePropertyChanged("porcentaje")
            End Set
        End Property
        
        ''' <summary>
        ''' With no subscribers, RaiseEvent does nothing, so callers need no null check before
        ''' raising.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that subclasses can raise it. The name passed must match the property
        ''' exactly, or bindings on that property will not refresh, so renaming a property means
        ''' updating its string literal too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Eight elements in Order 0 to 7. Only sustancias is written as a wrapped list; every other
    ''' member is a single string element.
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
        
        ''' <summary>
        ''' The date fields are plain strings with no parsing, so any format in the XML passes
        ''' through unchanged and comparisons between them are string comparisons.
        ''' </summary>
        Private fecha_altaField As String
        
        Private fecha_bajaField As String
        
        Private fecha_modField As String
        
        ''' <summary>
        ''' Kept as a String, so leading zeros or non-digit characters survive a round trip
        ''' unchanged.
        ''' </summary>
        Private glnField As String
        
        ''' <summary>
        ''' Stays Nothing until set or read from XML.
        ''' </summary>
        Private sustanciasField() As sustanciaPlain
        
        Private unidad_de_medidaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigo_producto() As String
            Get
                Return Me.codigo_productoField
            End Get
            Set
                Me.codigo_productoField = value
                Me.RaisePropertyChanged("codigo_producto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
                Me.RaisePropertyChanged("descripcion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property fecha_alta() As String
            Get
                Return Me.fecha_altaField
            End Get
            Set
                Me.fecha_altaField = value
                Me.RaisePropertyChanged("fecha_alta")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property fecha_baja() As String
            Get
                Return Me.fecha_bajaField
            End Get
            Set
                Me.fecha_bajaField = value
                Me.RaisePropertyChanged("fecha_baja")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property fecha_mod() As String
            Get
                Return Me.fecha_modField
            End Get
            Set
                Me.fecha_modField = value
                Me.RaisePropertyChanged("fecha_mod")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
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
        ''' XmlArray with XmlArrayItem writes a sustancias wrapper holding one sustancia element per
        ''' item. For example, two items give a wrapper with two sustancia children. This differs
        ''' from the unwrapped errores and list arrays in the result classes.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("sustancia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property sustancias() As sustanciaPlain()
            Get
                Return Me.sustanciasField
            End Get
            Set
                ' Stores the array reference. Changing an element in place raises no event; only
                ' assigning a new array does.
                Me.sustanciasField = value
                Me.RaisePropertyChanged("sustancias")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property unidad_de_medida() As String
            Get
                Return Me.unidad_de_medidaField
            End Get
            Set
                Me.unidad_de_medidaField = value
                Me.RaisePropertyChanged("unidad_de_medida")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The XmlInclude entries let the serializer read an xsi:type naming either derived result
    ''' where this base type is declared, and write xsi:type when a derived instance is serialized
    ''' through a base reference. Any further subclass needs its own XmlInclude here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(catalogoGLNResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(catalogoGTINResult)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class resultadoPersonalizado
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Defaults to 0, which cannot be told apart from a sent 0 without the matching Specified
        ''' flag.
        ''' </summary>
        Private _id_generadoField As Long
        
        Private _id_generadoFieldSpecified As Boolean
        
        Private _is_modificadoField As Boolean
        
        Private _is_modificadoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _id_generado() As Long
            Get
                Return Me._id_generadoField
            End Get
            Set
                Me._id_generadoField = value
                Me.RaisePropertyChanged("_id_generado")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer checks this flag before
        ''' writing _id_generado and sets it to True when it reads that element. For example,
        ''' setting _id_generado to 42 while the flag is False sends no element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _id_generadoSpecified() As Boolean
            Get
                Return Me._id_generadoFieldSpecified
            End Get
            Set
                Me._id_generadoFieldSpecified = value
                Me.RaisePropertyChanged("_id_generadoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to False, so only _is_modificadoSpecified shows whether the element was
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property _is_modificado() As Boolean
            Get
                Return Me._is_modificadoField
            End Get
            Set
                Me._is_modificadoField = value
                Me.RaisePropertyChanged("_is_modificado")
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True together with _is_modificado for the value to be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _is_modificadoSpecified() As Boolean
            Get
                Return Me._is_modificadoFieldSpecified
            End Get
            Set
                Me._is_modificadoFieldSpecified = value
                Me.RaisePropertyChanged("_is_modificadoSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Reused by both catalogue result subclasses, which declare no event of their own.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' XmlSerializer writes the inherited _id_generado and _is_modificado elements before this
    ''' class's members, which is why Order numbering starts again at 0 here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class catalogoGLNResult
        Inherits resultadoPersonalizado
        
        Private cantPaginasField As Long
        
        ''' <summary>
        ''' Same Specified pattern as the base: cantPaginas set to 5 with this flag False is omitted
        ''' from the output.
        ''' </summary>
        Private cantPaginasFieldSpecified As Boolean
        
        Private erroresField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        Private listField() As agentePlain
        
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
        ''' XmlElement on an array writes each entry as a repeated errores element directly inside
        ''' the result, with no wrapper. IsNullable means a Nothing entry is written with
        ''' xsi:nil="true" and read back as Nothing, so loops over errores must allow for Nothing
        ''' items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing in this class ties hay_error to errores, so each keeps whatever the XML carried.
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
        ''' While this flag is False, an absent hay_error reads the same as a sent False.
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
        ''' Written as repeated list elements, one per agentePlain, with Nothing entries written as
        ''' nil like errores.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As agentePlain()
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds two string elements, _c_error then _d_error, and is used as the entry type of the
    ''' catalogue results' errores arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class webServiceError
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private _c_errorField As String
        
        Private _d_errorField As String
        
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
    
    ''' <summary>
    ''' Mirrors catalogoGLNResult member for member except that list holds productoPlain. The shared
    ''' members are declared in each class rather than in the base, so a change to one must be
    ''' repeated in the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class catalogoGTINResult
        Inherits resultadoPersonalizado
        
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        Private erroresField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Entries read from the XML are productoPlain objects, each with its own nested sustancias
        ''' wrapper.
        ''' </summary>
        Private listField() As productoPlain
        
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
        
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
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
        ''' Repeated list elements directly under the result, one per productoPlain, with nil for
        ''' Nothing entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As productoPlain()
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Six elements in Order 0 to 5. Only incripto is a value type, so it alone has a Specified
    ''' flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class operador
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept as text, so formatting such as separators or leading zeros is neither checked nor
        ''' changed.
        ''' </summary>
        Private cuitField As String
        
        Private estadoDescripcionField As String
        
        Private fechaVigenciaField As String
        
        ''' <summary>
        ''' SByte maps to xs:byte with range -128 to 127, and an XML value outside that range makes
        ''' deserialization fail.
        ''' </summary>
        Private incriptoField As SByte
        
        Private incriptoFieldSpecified As Boolean
        
        Private razonSocialField As String
        
        Private rnpqField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property incripto() As SByte
            Get
                Return Me.incriptoField
            End Get
            Set
                Me.incriptoField = value
                Me.RaisePropertyChanged("incripto")
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for incripto to be written; it is set to True when incripto is read.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
                Me.RaisePropertyChanged("razonSocial")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property rnpq() As String
            Get
                Return Me.rnpqField
            End Get
            Set
                Me.rnpqField = value
                Me.RaisePropertyChanged("rnpq")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Does not derive from resultadoPersonalizado, so it has no _id_generado or _is_modificado and
    ''' declares its own event. Its error flag is named hayError, not hay_error, and its errores
    ''' holds plain strings rather than webServiceError records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class operadorResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' One string per repeated errores element, with nil entries read back as Nothing.
        ''' </summary>
        Private erroresField() As String
        
        Private hayErrorField As Boolean
        
        ''' <summary>
        ''' Must be True alongside hayError for the flag to be written; otherwise a False and an
        ''' absent value look the same.
        ''' </summary>
        Private hayErrorFieldSpecified As Boolean
        
        Private operadoresField() As operador
        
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
        
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As String()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hayError() As Boolean
            Get
                Return Me.hayErrorField
            End Get
            Set
                Me.hayErrorField = value
                Me.RaisePropertyChanged("hayError")
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Each operador is written as its own operadores element directly under the result, with
        ''' no wrapper, and Nothing entries are written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("operadores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property operadores() As operador()
            Get
                Return Me.operadoresField
            End Get
            Set
                Me.operadoresField = value
                Me.RaisePropertyChanged("operadores")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every setter in this class after the field is assigned.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
