' Defines the data classes that XmlSerializer maps to and from the XML of a web service's
' messages. Each class keeps private backing fields behind public properties, and the
' serialization attributes on those properties set element names, namespaces, array wrapping and
' which values may be left out. Most return classes hold a payload array of a small item class and
' two error arrays: one of CodigoDescripcionType with numeric codes, and one of
' CodigoDescripcionStringType with text codes. Optional numeric and date values use
' XmlSerializer's companion-flag convention, where a Boolean property named after the value plus
' Specified decides whether the element is written and records whether it was read. No class
' validates or computes anything, so any check on received values falls to the callers. Option
' Strict Off lets this file use implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIP
    
    ''' <summary>
    ''' Wraps a single child element, dummyReturn. Every class here declares the same XML namespace
    ''' through XmlType. Because the properties use the Unqualified form, child elements are written
    ''' and matched without a namespace prefix. Serializable also allows runtime serialization.
    ''' DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") makes the IDE open the file in code view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class DummyResponseType
        
        ''' <summary>
        ''' Stays Nothing until set, and the serializer also leaves it Nothing when a response has
        ''' no dummyReturn element, so check it before reading its members.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        ''' <summary>
        ''' IsNullable keeps its default of False on this XmlElement, so a Nothing value is left out
        ''' of the written XML rather than sent as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dummyReturn() As DummyReturnType
            Get
                Return Me.dummyReturnField
            End Get
            Set
                Me.dummyReturnField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds three text values, each mapped one-to-one to a child element of the same name. Only
    ''' strings are stored, so no parsing happens and no value can make deserialization fail: an
    ''' empty element yields an empty string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class DummyReturnType
        
        ''' <summary>
        ''' Each of the three backing fields stays Nothing when its element is absent. Callers that
        ''' compare these values should therefore test for Nothing as well as for empty text.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        ''' <summary>
        ''' XmlSerializer writes members in the order they are declared (appserver, authserver,
        ''' dbserver). Reordering the properties changes the element order of any XML produced from
        ''' this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Return message with a resultado value and three message lists. Unlike the other return
    ''' classes here, it has an arrayObservaciones list besides the two error lists. XmlType is
    ''' given no TypeName, so the class name, lowercase first letter included, is the XML type name,
    ''' and renaming the class changes the schema type it maps to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class consultarReceptoresValidosReturnType
        
        ''' <summary>
        ''' There is no resultadoSpecified companion, so the serializer gives this element no
        ''' optional-presence flag.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' All three arrays are Nothing until the serializer fills them. A response without the
        ''' matching wrapper element leaves the array Nothing, so loops over these lists need a
        ''' Nothing check first.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray with XmlArrayItem writes a wrapper element named arrayObservaciones holding one
        ''' codigoDescripcion child per entry. Because the item's IsNullable is False, Nothing
        ''' entries are skipped when writing. For example, an array of two objects and one Nothing
        ''' writes two children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This list uses the same item class and item element name as arrayObservaciones. Only the
        ''' wrapper element tells the two apart, so the property names must keep matching the
        ''' wrapper names in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors use the text-coded item class, so each codigo keeps the exact text
        ''' received. In arrayErrores, by contrast, codes are parsed into Short.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a numeric code with a text description. It is the shared item class for errors,
    ''' observations and the arrayPuntosEmision and arrayDomicilios lists in the return classes
    ''' below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class CodigoDescripcionType
        
        ''' <summary>
        ''' codigo is a Short, so its element text must parse as an integer from -32768 to 32767. A
        ''' code such as 40000, or a non-numeric one, makes deserialization of the whole message
        ''' throw. Leading zeros are dropped, so 007 is read as 7.
        ''' </summary>
        Private codigoField As Short
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Always written, because a Short cannot be Nothing and there is no Specified flag. An
        ''' instance whose code was never set sends 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as CodigoDescripcionType but with a text code. Keeping the code as a String
    ''' preserves its exact form, so 01 stays 01 instead of becoming 1, and any text is accepted on
    ''' read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class CodigoDescripcionStringType
        
        ''' <summary>
        ''' Nothing when the element is absent; an empty string when the element is present but
        ''' empty.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a single cuitReceptor number and serializes as that one child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ReceptoresType
        
        ''' <summary>
        ''' A Long holds up to 19 digits. As a value type with no Specified flag it is always
        ''' written, so an unset instance sends 0. A missing element on read also leaves 0, so the
        ''' two cases cannot be told apart.
        ''' </summary>
        Private cuitReceptorField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Return message with a list of text-coded entries in arrayProvincias and the usual two error
    ''' lists. Here arrayErroresFormato is declared before arrayErrores, the reverse of
    ''' consultarReceptoresValidosReturnType, so the written element order differs between the two
    ''' classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarProvinciasReturnType
        
        ''' <summary>
        ''' Nothing when the wrapper element is missing, but a zero-length array when the wrapper is
        ''' present and empty, so code should handle both.
        ''' </summary>
        Private arrayProvinciasField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Entries appear as codigoDescripcionString children inside the arrayProvincias wrapper;
        ''' each child becomes one CodigoDescripcionStringType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayProvincias() As CodigoDescripcionStringType()
            Get
                Return Me.arrayProvinciasField
            End Get
            Set
                Me.arrayProvinciasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the arrayPaises list, with two numeric and two text elements. Both numbers are
    ''' always written, because a Long cannot be Nothing and this class has no Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class PaisType
        
        ''' <summary>
        ''' codigo and cuit are Long, so only numeric text is accepted. Leading zeros are lost on
        ''' read, and non-numeric text in either element makes the whole deserialization throw.
        ''' </summary>
        Private codigoField As Long
        
        Private cuitField As Long
        
        Private nombreField As String
        
        Private tipoSujetoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Long
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The two text members, nombre and tipoSujeto, are left out when Nothing and accept any
        ''' text on read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoSujeto() As String
            Get
                Return Me.tipoSujetoField
            End Get
            Set
                Me.tipoSujetoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Return message whose payload list uses pais as the item element name and PaisType as the
    ''' item class, followed by the two error lists in arrayErrores then arrayErroresFormato order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarPaisesReturnType
        
        Private arrayPaisesField() As PaisType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Each pais child becomes one PaisType, so a response with three pais elements yields an
        ''' array of length 3.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("pais", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayPaises() As PaisType()
            Get
                Return Me.arrayPaisesField
            End Get
            Set
                Me.arrayPaisesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the arrayEstados list: a text state, a date, a numeric user value and a text
    ''' description. None of its members has a Specified flag, so every value-typed element is
    ''' always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class InfoEstadoRemitoType
        
        Private estadoField As String
        
        ''' <summary>
        ''' fecha has no Specified flag. An unset instance is written with the default Date value,
        ''' and a missing element on read leaves that default in place.
        ''' </summary>
        Private fechaField As Date
        
        Private cuitUsuarioField As Long
        
        Private cuitDescField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date makes the serializer write only the calendar day, in yyyy-MM-dd form, and
        ''' drop the time. A value holding 14:30 therefore comes back on read at midnight of the
        ''' same day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long, always written; an unset instance sends 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitUsuario() As Long
            Get
                Return Me.cuitUsuarioField
            End Get
            Set
                Me.cuitUsuarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDesc() As String
            Get
                Return Me.cuitDescField
            End Get
            Set
                Me.cuitDescField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Return message with an optional codRemito number, a list of InfoEstadoRemitoType entries
    ''' under the item name estados, and the two error lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarEstadosRemitoReturnType
        
        ''' <summary>
        ''' codRemito and codRemitoSpecified work as a pair. The number is written only when the
        ''' flag is True. After a read, the flag tells whether the element was present, since a
        ''' missing element and a sent 0 both leave the field at 0.
        ''' </summary>
        Private codRemitoField As Long
        
        Private codRemitoFieldSpecified As Boolean
        
        Private arrayEstadosField() As InfoEstadoRemitoType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it only by the name
        ''' codRemito plus Specified, so renaming either property breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemitoSpecified() As Boolean
            Get
                Return Me.codRemitoFieldSpecified
            End Get
            Set
                Me.codRemitoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Item elements are named estados while the wrapper is arrayEstados; each estados child
        ''' deserializes into one InfoEstadoRemitoType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("estados", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayEstados() As InfoEstadoRemitoType()
            Get
                Return Me.arrayEstadosField
            End Get
            Set
                Me.arrayEstadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one entry of the arrayRemitos list: four always-written numbers, three optional
    ''' values with Specified flags, and a text state. Setting nroRemito, idReqCliente or fechaOper
    ''' on an instance to be written has no effect on the XML unless its Specified flag is also set
    ''' to True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class InfoRemitoType
        
        ''' <summary>
        ''' cuitEmisor, codRemito, puntoEmision and tipoCmp have no Specified flag and are always
        ''' written. Their widths differ (Long, Long, Integer, Short), so a tipoCmp above 32767 or a
        ''' puntoEmision above 2147483647 makes deserialization throw.
        ''' </summary>
        Private cuitEmisorField As Long
        
        Private codRemitoField As Long
        
        Private puntoEmisionField As Integer
        
        Private tipoCmpField As Short
        
        ''' <summary>
        ''' Optional value; nroRemitoSpecified decides whether it appears in the XML.
        ''' </summary>
        Private nroRemitoField As Long
        
        Private nroRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional in the same way as nroRemito, through idReqClienteSpecified.
        ''' </summary>
        Private idReqClienteField As Long
        
        Private idReqClienteFieldSpecified As Boolean
        
        Private estadoActualField As String
        
        ''' <summary>
        ''' Optional date paired with fechaOperSpecified and written as a date only, so its time
        ''' part is lost on the way out.
        ''' </summary>
        Private fechaOperField As Date
        
        Private fechaOperFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCmp() As Short
            Get
                Return Me.tipoCmpField
            End Get
            Set
                Me.tipoCmpField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRemito() As Long
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: with nroRemito set to 15 and this flag False, no nroRemito element is written.
        ''' Reading a message without the element leaves nroRemito at 0 and the flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroRemitoSpecified() As Boolean
            Get
                Return Me.nroRemitoFieldSpecified
            End Get
            Set
                Me.nroRemitoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idReqCliente() As Long
            Get
                Return Me.idReqClienteField
            End Get
            Set
                Me.idReqClienteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqClienteSpecified() As Boolean
            Get
                Return Me.idReqClienteFieldSpecified
            End Get
            Set
                Me.idReqClienteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoActual() As String
            Get
                Return Me.estadoActualField
            End Get
            Set
                Me.estadoActualField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With DataType date only the day is kept, so a value read from XML always has a time of
        ''' midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaOper() As Date
            Get
                Return Me.fechaOperField
            End Get
            Set
                Me.fechaOperField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for fechaOper to be written. The serializer sets it when the element was
        ''' present in the XML it read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaOperSpecified() As Boolean
            Get
                Return Me.fechaOperFieldSpecified
            End Get
            Set
                Me.fechaOperFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Return message with a list of InfoRemitoType items under infoRemito, an optional nroPagina
    ''' and an optional hayMas value (each guarded by a Specified flag), and the two error lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarRemitosReturnType
        
        Private arrayRemitosField() As InfoRemitoType
        
        ''' <summary>
        ''' A Short, so values above 32767 make deserialization throw. It is written only when
        ''' nroPaginaSpecified is True.
        ''' </summary>
        Private nroPaginaField As Short
        
        Private nroPaginaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written only when hayMasSpecified is True. After a read, a False flag means the element
        ''' was absent and the field holds its default, so check the flag before relying on the
        ''' value.
        ''' </summary>
        Private hayMasField As SiNoSimpleType
        
        Private hayMasFieldSpecified As Boolean
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Nothing when the XML has no arrayRemitos wrapper. Callers looping over the list should
        ''' treat that the same as an empty list.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("infoRemito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayRemitos() As InfoRemitoType()
            Get
                Return Me.arrayRemitosField
            End Get
            Set
                Me.arrayRemitosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPagina() As Short
            Get
                Return Me.nroPaginaField
            End Get
            Set
                Me.nroPaginaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPaginaSpecified() As Boolean
            Get
                Return Me.nroPaginaFieldSpecified
            End Get
            Set
                Me.nroPaginaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property hayMas() As SiNoSimpleType
            Get
                Return Me.hayMasField
            End Get
            Set
                Me.hayMasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hayMasSpecified() As Boolean
            Get
                Return Me.hayMasFieldSpecified
            End Get
            Set
                Me.hayMasFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A pair of dates, both always written as date-only elements in declaration order, fechaDesde
    ''' then fechaHasta. Nothing here checks that fechaDesde is not after fechaHasta, so any such
    ''' rule must be kept by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class RangoFechasType
        
        Private fechaDesdeField As Date
        
        Private fechaHastaField As Date
        
        ''' <summary>
        ''' An unset value is written as the default Date value, since no Specified flag can
        ''' suppress it, so set both dates before sending.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaDesde() As Date
            Get
                Return Me.fechaDesdeField
            End Get
            Set
                Me.fechaDesdeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaHasta() As Date
            Get
                Return Me.fechaHastaField
            End Get
            Set
                Me.fechaHastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Return message whose payload list uses the same item element name, codigoDescripcion, as its
    ''' arrayErrores list. Only the wrapper names arrayPuntosEmision and arrayErrores separate the
    ''' two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarPuntosEmisionReturnType
        
        ''' <summary>
        ''' Each entry's codigo is parsed as a Short, so entries have the same range limit as error
        ''' codes.
        ''' </summary>
        Private arrayPuntosEmisionField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayPuntosEmision() As CodigoDescripcionType()
            Get
                Return Me.arrayPuntosEmisionField
            End Get
            Set
                Me.arrayPuntosEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as ConsultarPuntosEmisionReturnType, but the payload list is under the
    ''' arrayDomicilios wrapper. The wrapper name is what the serializer matches when reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarCodigosDomicilioReturnType
        
        ''' <summary>
        ''' Entries here are CodigoDescripcionType, so a non-numeric or out-of-range code in any of
        ''' them makes the whole message fail to deserialize.
        ''' </summary>
        Private arrayDomiciliosField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDomicilios() As CodigoDescripcionType()
            Get
                Return Me.arrayDomiciliosField
            End Get
            Set
                Me.arrayDomiciliosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' General return message for lists of text-coded entries, with the payload under
    ''' arrayCodigoDescripcion. Like ConsultarProvinciasReturnType, it declares arrayErroresFormato
    ''' before arrayErrores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarCodigoDescripcionStringReturnType
        
        ''' <summary>
        ''' The payload and format-error lists share both item class and item element name
        ''' (codigoDescripcionString), so an entry's meaning comes only from the wrapper it sits in.
        ''' </summary>
        Private arrayCodigoDescripcionField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigoDescripcion() As CodigoDescripcionStringType()
            Get
                Return Me.arrayCodigoDescripcionField
            End Get
            Set
                Me.arrayCodigoDescripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Errors keep numeric codes here. A non-numeric code in this list makes deserialization
        ''' throw, while the same text in arrayErroresFormato would be accepted.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
End Namespace
