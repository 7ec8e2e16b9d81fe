' Defines the data classes that System.Xml.Serialization maps to and from the elements of one
' service namespace. Each class is a passive set of properties over private backing fields, with
' no logic or validation of its own. The Consultar...ReturnType classes are built from small
' shared types: CodigoDescripcionType and CodigoDescripcionStringType for code/description pairs
' and error lists, and PaisType, InfoRemitoType and InfoEstadoRemitoType for list entries. When
' reading, the serializer fills a new instance through the setters and callers then read the
' getters; when writing, callers set the properties and the serializer reads them. Optional
' value-type elements are paired with XmlIgnore'd Boolean ...Specified properties that govern
' whether the element is written and record whether it was read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class DummyResponseType
        
        ''' <summary>
        ''' Holds the nested DummyReturnType. It stays Nothing when the dummyReturn element is
        ''' absent, so callers must check for Nothing before reading appserver, authserver or
        ''' dbserver.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        ''' <summary>
        ''' Unqualified form writes and expects the child element without the type's namespace. With
        ''' a different Form, the serializer would look for a namespaced element, skip the
        ''' unqualified one as unknown, and leave the property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dummyReturn() As DummyReturnType
            Get
                ' Returns the stored reference directly, and no default instance is ever created,
                ' so on a new DummyResponseType this is Nothing.
                Return Me.dummyReturnField
            End Get
            Set
                ' Accepts Nothing, in which case the dummyReturn element is left out when writing.
                Me.dummyReturnField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class DummyReturnType
        
        ''' <summary>
        ''' None of the three strings has a Specified flag. A Nothing value is left out of the
        ''' output, and an absent element reads back as Nothing rather than an empty string.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        ''' <summary>
        ''' An element written as an empty tag reads back as a zero-length string, which callers can
        ''' tell apart from the Nothing of a missing element.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class consultarReceptoresValidosReturnType
        
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Observations and errors use CodigoDescripcionType, whose code is a Short, while format
        ''' errors use CodigoDescripcionStringType, whose code is a String, so a format error can
        ''' carry a non-numeric code that would not fit a Short.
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
                ' Setters in these classes do no validation; any value is stored as given and
                ' serialized as is.
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray plus XmlArrayItem maps this property to a wrapper element named
        ''' arrayObservaciones with one codigoDescripcion child per entry; two observations give a
        ''' wrapper with two children. When reading, a missing wrapper leaves the property Nothing
        ''' and an empty wrapper gives a zero-length array, so callers should test for both.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                ' Returns the stored array itself, so changes a caller makes to its elements show
                ' up through this property afterwards.
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable:=false means entries that are Nothing are not written as nil elements. The
        ''' items use the same codigoDescripcion name as arrayObservaciones, so only the wrapper
        ''' name tells the two lists apart.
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
        ''' Uses the codigoDescripcionString item name to match its CodigoDescripcionStringType
        ''' elements. If the item name and the element type stopped matching the incoming XML, the
        ''' items would not be recognised and the array would read back empty.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class CodigoDescripcionType
        
        ''' <summary>
        ''' A Short holds codes from -32768 to 32767. An incoming codigo outside that range, or with
        ''' non-numeric text, makes the whole response fail to deserialize, not just this entry.
        ''' </summary>
        Private codigoField As Short
        
        ''' <summary>
        ''' When the elements are missing, descripcion reads back as Nothing while codigo keeps its
        ''' default 0, so a missing code cannot be told apart from code 0.
        ''' </summary>
        Private descripcionField As String
        
        ''' <summary>
        ''' There is no Specified companion, so codigo is always written, including the default 0 of
        ''' a newly created instance.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                ' Because Option Strict is Off, assigning an Integer such as 70000 here compiles.
                ' The implicit narrowing to Short then fails at run time with an overflow, unless
                ' integer overflow checks are turned off for the project.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class CodigoDescripcionStringType
        
        ''' <summary>
        ''' Same shape as CodigoDescripcionType but with a String code, so leading zeros and letters
        ''' survive a round trip: a code written as 007 stays 007 instead of becoming 7.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' A Nothing codigo is left out when writing, unlike the Short codigo of
        ''' CodigoDescripcionType, which is always written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                ' Stores the code text exactly as given, with no trimming or padding, so " 7" and
                ' "7" are different codes.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ReceptoresType
        
        ''' <summary>
        ''' A Long gives a 64-bit range; a value such as 30000000000 would overflow Integer, whose
        ''' maximum is 2147483647. There is no Specified flag, so 0 is written whenever the caller
        ''' leaves it unset.
        ''' </summary>
        Private cuitReceptorField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                ' Accepts any Long, including 0 and negative values; no range check is made here.
                Me.cuitReceptorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarProvinciasReturnType
        
        ''' <summary>
        ''' Unlike most of the other response types, this one declares the format-error list before
        ''' the numeric error list. The serializer writes members in the order reflection reports
        ''' them, so reordering these declarations can change the element order of the output.
        ''' </summary>
        Private arrayProvinciasField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' arrayProvincias entries reuse CodigoDescripcionStringType, so their codes are strings
        ''' and their items are named codigoDescripcionString, the same item name used by
        ''' arrayErroresFormato.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayProvincias() As CodigoDescripcionStringType()
            Get
                Return Me.arrayProvinciasField
            End Get
            Set
                ' Assigning replaces the whole list. The serializer also assigns a complete array
                ' through this setter after reading all the items.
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
        
        ''' <summary>
        ''' Nothing here stops data and error lists from being filled together, so callers should
        ''' check arrayErrores and arrayErroresFormato even when arrayProvincias has entries.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class PaisType
        
        ''' <summary>
        ''' The two Long members are always written and read back as 0 when absent, while nombre and
        ''' tipoSujeto read back as Nothing when absent.
        ''' </summary>
        Private codigoField As Long
        
        Private cuitField As Long
        
        Private nombreField As String
        
        ''' <summary>
        ''' tipoSujeto is plain text; this class enforces no set of allowed values.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarPaisesReturnType
        
        ''' <summary>
        ''' Unlike the code/description lists in the other response types, the main list here uses
        ''' PaisType, which has four members per entry.
        ''' </summary>
        Private arrayPaisesField() As PaisType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Each PaisType entry is written as a pais element inside the arrayPaises wrapper.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class InfoEstadoRemitoType
        
        ''' <summary>
        ''' None of these members has a Specified flag, so fecha and cuitUsuario are always written
        ''' even when unset; an unset fecha goes out as the date of Date.MinValue instead of being
        ''' left out.
        ''' </summary>
        Private estadoField As String
        
        Private fechaField As Date
        
        Private cuitUsuarioField As Long
        
        ''' <summary>
        ''' cuitDesc is a String next to the Long cuitUsuario, so it can hold text that is not a
        ''' number.
        ''' </summary>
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
        ''' DataType:="date" maps fecha to xsd:date, which carries no time of day. Any time set in
        ''' fecha is dropped when writing, and values read back have midnight as their time.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                ' Stores the Date as given, time included; the time is lost only when the value is
                ' serialized.
                Me.fechaField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarEstadosRemitoReturnType
        
        ''' <summary>
        ''' codRemito is optional: it is written only when codRemitoFieldSpecified is True, and
        ''' after a read that flag tells whether the element was present.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' A Long cannot express absence, because its default 0 looks like a real zero. A response
        ''' without codRemito reads back as codRemito = 0 and codRemitoSpecified = False.
        ''' </summary>
        Private codRemitoFieldSpecified As Boolean
        
        Private arrayEstadosField() As InfoEstadoRemitoType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                ' Returns 0 when the element was absent, so check codRemitoSpecified before
                ' trusting the value.
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to codRemito
        ''' only by the name codRemito plus Specified, so renaming either property breaks the link
        ''' and codRemito is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemitoSpecified() As Boolean
            Get
                Return Me.codRemitoFieldSpecified
            End Get
            Set
                ' Must be set to True after assigning codRemito, or the value is not serialized.
                Me.codRemitoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each InfoEstadoRemitoType entry is written as its own estados element inside the
        ''' arrayEstados wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("estados", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayEstados() As InfoEstadoRemitoType()
            Get
                ' Nothing when the response has no arrayEstados element, and a zero-length array
                ' when the wrapper is present but empty.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class InfoRemitoType
        
        ''' <summary>
        ''' cuitEmisor, codRemito, puntoEmision and tipoCmp are always written. nroRemito,
        ''' idReqCliente and fechaOper are optional, and each has its own Specified flag that
        ''' governs it independently of the others.
        ''' </summary>
        Private cuitEmisorField As Long
        
        Private codRemitoField As Long
        
        ''' <summary>
        ''' puntoEmision is an Integer and tipoCmp is a Short, so their ranges differ: a value of
        ''' 40000 fails to deserialize in tipoCmp but is accepted in puntoEmision.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private tipoCmpField As Short
        
        ''' <summary>
        ''' nroRemito and its flag must be set together. Assigning nroRemito alone leaves
        ''' nroRemitoFieldSpecified False, and the number is then dropped without notice when
        ''' writing.
        ''' </summary>
        Private nroRemitoField As Long
        
        Private nroRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' idReqCliente follows the same optional pattern; a response without it reads back with
        ''' idReqCliente = 0 and idReqClienteSpecified = False.
        ''' </summary>
        Private idReqClienteField As Long
        
        Private idReqClienteFieldSpecified As Boolean
        
        ''' <summary>
        ''' estadoActual needs no flag, because a Nothing string is simply left out, which already
        ''' expresses absence.
        ''' </summary>
        Private estadoActualField As String
        
        ''' <summary>
        ''' fechaOper is both optional and date-only: it is written only when fechaOperSpecified is
        ''' True, and then without its time of day.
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
        ''' Setting this to True while nroRemito is still 0 writes an explicit 0 element instead of
        ''' leaving the element out.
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
        ''' Uses the same xsd:date mapping as fecha in InfoEstadoRemitoType, so the time part is
        ''' lost on a round trip.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarRemitosReturnType
        
        ''' <summary>
        ''' Each InfoRemitoType entry is written as an infoRemito element inside the arrayRemitos
        ''' wrapper.
        ''' </summary>
        Private arrayRemitosField() As InfoRemitoType
        
        ''' <summary>
        ''' nroPagina is a Short with a Specified flag. Values above 32767 fail to deserialize, and
        ''' an absent element reads back as 0 with nroPaginaSpecified False.
        ''' </summary>
        Private nroPaginaField As Short
        
        Private nroPaginaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Check hayMasSpecified before relying on hayMas, since an absent element leaves hayMas at
        ''' its type's default value.
        ''' </summary>
        Private hayMasField As SiNoSimpleType
        
        Private hayMasFieldSpecified As Boolean
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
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
        
        ''' <summary>
        ''' The flag is linked to hayMas only by name. A caller that builds this type for
        ''' serializing must set hayMasSpecified to True, or hayMas is left out.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class RangoFechasType
        
        ''' <summary>
        ''' Both bounds are always written as xsd:date values. Nothing here checks that fechaDesde
        ''' is not later than fechaHasta, so an inverted range passes through unchanged.
        ''' </summary>
        Private fechaDesdeField As Date
        
        ''' <summary>
        ''' An unset bound stays at Date.MinValue and is written as that date instead of being left
        ''' out, since neither bound has a Specified flag.
        ''' </summary>
        Private fechaHastaField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaDesde() As Date
            Get
                ' Returns the stored Date unchanged, time included, although only its date part is
                ' serialized.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarPuntosEmisionReturnType
        
        ''' <summary>
        ''' arrayPuntosEmision uses the Short-coded CodigoDescripcionType, so each entry's codigo
        ''' must fit in a Short or the whole response fails to read.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarCodigosDomicilioReturnType
        
        ''' <summary>
        ''' arrayDomicilios uses the codigoDescripcion item name, the same as arrayErrores, so only
        ''' the wrapper element separates list entries from errors.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarCodigoDescripcionStringReturnType
        
        ''' <summary>
        ''' arrayCodigoDescripcion and arrayErroresFormato share both the codigoDescripcionString
        ''' item name and the element type, so an entry moved from one property to the other
        ''' serializes the same apart from its wrapper.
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
        
        ''' <summary>
        ''' As in ConsultarProvinciasReturnType, the format-error list comes before arrayErrores
        ''' here, the reverse of the order in most of the other response types.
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
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Nothing when the response has no arrayErrores wrapper; callers should check for
                ' Nothing before looping over the entries.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
End Namespace
