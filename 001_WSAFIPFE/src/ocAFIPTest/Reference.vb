' Holds plain data classes that System.Xml.Serialization maps onto the XML of a SOAP web service's
' responses. Each ...ReturnType class is one call's result, and it refers to shared building
' blocks: code/description pairs, document type and number, taxpayer detail and request detail.
' The classes hold only fields behind get/set properties, so all behaviour comes from the
' serialization attributes: element and item names, unqualified child elements, and XmlIgnore'd
' ...Specified flags. Every reference-typed property starts as Nothing and stays so when its
' element is absent, so callers must check the data and error arrays before use. Option Strict Off
' permits implicit narrowing conversions and late binding in this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ocAFIPTest
    
    ''' <summary>
    ''' Wraps the dummy result in a single dummyReturn element. XmlTypeAttribute puts the type in
    ''' the service's XML namespace, Serializable allows runtime serialization of instances, and
    ''' DebuggerStepThrough makes the debugger skip the trivial accessors. Every class below carries
    ''' the same attribute set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class DummyResponseType
        Inherits Object
        
        ''' <summary>
        ''' Stays Nothing when the response has no dummyReturn element, so a caller must test it
        ''' before reading appserver, authserver or dbserver.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        ''' <summary>
        ''' Form Unqualified makes the serializer write and match the child element by local name
        ''' only, without the type's namespace. Switching to Qualified would make it look for
        ''' namespaced elements, so unprefixed ones in a response would be skipped and the property
        ''' would stay Nothing.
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
    ''' Three independent string elements. The class does not parse or validate them, and any that
    ''' is missing from the XML is left as Nothing rather than an empty string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class DummyReturnType
        Inherits Object
        
        ''' <summary>
        ''' Backing field for appserver. It is not initialised, so it reads Nothing until the
        ''' serializer or a caller sets it.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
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
    ''' Pairs a list of numeric code/description entries with the format-error list. Both lists are
    ''' wrapped arrays, so each appears in the XML as an outer element named after the property,
    ''' holding one child per entry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class ConsultarDestinosCompraDJAIReturnType
        Inherits Object
        
        ''' <summary>
        ''' Holds the deserialized entries. The array stays Nothing when the wrapper element is
        ''' missing, which is different from a present but empty wrapper.
        ''' </summary>
        Private arrayCodigosDescripcionesField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' XmlArray names the wrapper after the property, and XmlArrayItem names each child
        ''' codigoDescripcion. IsNullable false means a Nothing entry is skipped on output instead
        ''' of being written with xsi:nil. For example, two entries serialize as an
        ''' arrayCodigosDescripciones element containing two codigoDescripcion children, each with
        ''' its own codigo and descripcion.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigosDescripciones() As CodigoDescripcionType()
            Get
                Return Me.arrayCodigosDescripcionesField
            End Get
            Set
                Me.arrayCodigosDescripcionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors use CodigoDescripcionStringType items named codigoDescripcionString, so
        ''' their codes are strings, unlike the numeric codes in the list above. A caller should
        ''' check this list as well as the data list, because either can be filled or Nothing.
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
    ''' Numeric code plus text, shared by several lookup and error lists in this file. Because
    ''' codigo is Short, an XML value outside -32768..32767, or a non-numeric one, makes
    ''' deserialization fail instead of truncating.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class CodigoDescripcionType
        Inherits Object
        
        ''' <summary>
        ''' Has no Specified companion, so a missing codigo element deserializes as 0. That cannot
        ''' be told apart from an explicit 0 in the response.
        ''' </summary>
        Private codigoField As Short
        
        Private descripcionField As String
        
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
    ''' Same shape as CodigoDescripcionType but with a string code. Codes with leading zeros or
    ''' letters therefore pass through exactly as sent, with no numeric range check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class CodigoDescripcionStringType
        Inherits Object
        
        ''' <summary>
        ''' A string code keeps the XML text unchanged. For example, "007" stays "007", whereas the
        ''' Short codigo of CodigoDescripcionType would read it as 7.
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
    ''' Lookup result pairing numeric exception codes with the format-error list. Its XML shape
    ''' matches ConsultarDestinosCompraDJAIReturnType except for the wrapper element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class ConsultarMotivosExcepcionDJAIReturnType
        Inherits Object
        
        Private arrayMotivosExcepcionField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Items reuse the codigoDescripcion item name, so only the wrapper element name
        ''' arrayMotivosExcepcion tells this list apart in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMotivosExcepcion() As CodigoDescripcionType()
            Get
                Return Me.arrayMotivosExcepcionField
            End Get
            Set
                Me.arrayMotivosExcepcionField = value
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
    ''' Groups code/description entries under one tipoDestino value.
    ''' ConsultarDestinosCompraReturnType holds an array of these, which gives a two-level list in
    ''' which each group has its own wrapper of codigoDescripcion items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class DestinosType
        Inherits Object
        
        Private tipoDestinoField As TipoDestinoSimpleType
        
        ''' <summary>
        ''' Per-group entries. Each DestinosType instance owns its own array, and entries from
        ''' different groups are never merged.
        ''' </summary>
        Private arrayCodigosDescripcionesField() As CodigoDescripcionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDestino() As TipoDestinoSimpleType
            Get
                Return Me.tipoDestinoField
            End Get
            Set
                Me.tipoDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigosDescripciones() As CodigoDescripcionType()
            Get
                Return Me.arrayCodigosDescripcionesField
            End Get
            Set
                Me.arrayCodigosDescripcionesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Top-level result holding the grouped destination lists and the format errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class ConsultarDestinosCompraReturnType
        Inherits Object
        
        Private arrayDestinosField() As DestinosType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Each group is written as a destinos item. For example, two groups of three codes each
        ''' produce an arrayDestinos wrapper with two destinos children, and each of those has an
        ''' arrayCodigosDescripciones wrapper with three codigoDescripcion children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("destinos", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDestinos() As DestinosType()
            Get
                Return Me.arrayDestinosField
            End Get
            Set
                Me.arrayDestinosField = value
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
    ''' Holds one document type/number pair, a list of taxpayer detail entries, and two error lists.
    ''' arrayErrores carries numeric codes and arrayErroresFormato carries string codes, so a caller
    ''' must inspect both, plus the data array, to read the outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class ConsultarCUITReturnType
        Inherits Object
        
        ''' <summary>
        ''' A single nested element rather than an array. It stays Nothing when the response omits
        ''' tipoNumeroDoc.
        ''' </summary>
        Private tipoNumeroDocField As TipoNumeroDocType
        
        Private arrayDetallesCUITField() As DetalleCUITType
        
        ''' <summary>
        ''' Numeric-coded errors, separate from the string-coded format errors declared next. Both
        ''' lists reuse the same item types as the lookup results.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoNumeroDoc() As TipoNumeroDocType
            Get
                Return Me.tipoNumeroDocField
            End Get
            Set
                Me.tipoNumeroDocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are named detalleCUIT. The wrapper can hold zero, one or many entries, so code
        ''' reading it should not assume a single match.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("detalleCUIT", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDetallesCUIT() As DetalleCUITType()
            Get
                Return Me.arrayDetallesCUITField
            End Get
            Set
                Me.arrayDetallesCUITField = value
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
    ''' Identifies a document by a numeric type and a textual number. Keeping numeroDoc as a String
    ''' means leading zeros and non-digit characters survive the round trip.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class TipoNumeroDocType
        Inherits Object
        
        ''' <summary>
        ''' Short, with no Specified flag, so an absent tipoDoc element reads as 0, and values
        ''' beyond -32768..32767 fail to deserialize.
        ''' </summary>
        Private tipoDocField As Short
        
        Private numeroDocField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDoc() As Short
            Get
                Return Me.tipoDocField
            End Get
            Set
                Me.tipoDocField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroDoc() As String
            Get
                Return Me.numeroDocField
            End Get
            Set
                Me.numeroDocField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Taxpayer identifier plus a display name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class DetalleCUITType
        Inherits Object
        
        ''' <summary>
        ''' Long holds values up to 9223372036854775807. An 11-digit value such as 12345678901 fits,
        ''' whereas Integer (max 2147483647) would overflow. Because the value is numeric, leading
        ''' zeros are not kept, and an absent element reads as 0.
        ''' </summary>
        Private cuitField As Long
        
        Private denominacionField As String
        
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
        Public Property denominacion() As String
            Get
                Return Me.denominacionField
            End Get
            Set
                Me.denominacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Lookup whose entries use string codes. They use the codigoDescripcionString item name, which
    ''' is also used by the format-error list, so the two lists are told apart only by their wrapper
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class ConsultarTiposEstadoSolicitudReturnType
        Inherits Object
        
        ''' <summary>
        ''' Unlike the other lookup lists, these entries are CodigoDescripcionStringType. Code that
        ''' assumes numeric codes cannot use this list directly.
        ''' </summary>
        Private arrayTiposEstadoSolicitudField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposEstadoSolicitud() As CodigoDescripcionStringType()
            Get
                Return Me.arrayTiposEstadoSolicitudField
            End Get
            Set
                Me.arrayTiposEstadoSolicitudField = value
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
    ''' Lookup result with numeric code/description entries and the format-error list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class ConsultarMonedasReturnType
        Inherits Object
        
        ''' <summary>
        ''' Numeric codes for the currency entries. Each codigo must fit in Short during
        ''' deserialization.
        ''' </summary>
        Private arrayMonedasField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMonedas() As CodigoDescripcionType()
            Get
                Return Me.arrayMonedasField
            End Get
            Set
                Me.arrayMonedasField = value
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
    ''' Lookup result for document type codes and format errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class ConsultarTiposDocumentoReturnType
        Inherits Object
        
        ''' <summary>
        ''' Entries use the numeric CodigoDescripcionType, the same Short code type as
        ''' TipoNumeroDocType.tipoDoc.
        ''' </summary>
        Private arrayTiposDocumentoField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposDocumento() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposDocumentoField
            End Get
            Set
                Me.arrayTiposDocumentoField = value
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
    ''' Result of an annul call. It holds a coc number, an optional state, a result value and both
    ''' error lists, and only estadoSolicitud is tracked with a presence flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class AnularCOCReturnType
        Inherits Object
        
        ''' <summary>
        ''' No Specified flag, so a response without a coc element leaves 0 here.
        ''' </summary>
        Private cocField As Long
        
        Private estadoSolicitudField As EstadoSolicitudSimpleType
        
        ''' <summary>
        ''' Backing flag for estadoSolicitudSpecified. Its default False means the element is
        ''' treated as absent until something sets it.
        ''' </summary>
        Private estadoSolicitudFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no companion flag, so whether resultado is written depends only on its own value.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coc() As Long
            Get
                Return Me.cocField
            End Get
            Set
                Me.cocField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoSolicitud() As EstadoSolicitudSimpleType
            Get
                Return Me.estadoSolicitudField
            End Get
            Set
                Me.estadoSolicitudField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer pairs this property with estadoSolicitud through the member name plus
        ''' "Specified" pattern. When reading, it is set True only if the element is present. When
        ''' writing, the element is emitted only if it is True. XmlIgnore keeps the flag itself out
        ''' of the XML. Setting estadoSolicitud without also setting this flag to True leaves the
        ''' element out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property estadoSolicitudSpecified() As Boolean
            Get
                Return Me.estadoSolicitudFieldSpecified
            End Get
            Set
                Me.estadoSolicitudFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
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
    ''' Query result listing request details, with numeric and format error lists alongside.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class ConsultarSolicitudesCompraDivisasReturnType
        Inherits Object
        
        Private arrayDetallesSolicitudesField() As DetalleSolicitudType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Items are named detalleSolicitudes. Each one deserializes into a full
        ''' DetalleSolicitudType, including its nested taxpayer and document elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("detalleSolicitudes", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDetallesSolicitudes() As DetalleSolicitudType()
            Get
                Return Me.arrayDetallesSolicitudesField
            End Get
            Set
                Me.arrayDetallesSolicitudesField = value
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
    ''' The largest record here. It holds identifiers, dates, an optional coc number and its issue
    ''' date, a state, buyer detail in two forms, currency code with rate and amount,
    ''' representative, destination code, an optional exception code and an inconsistency list.
    ''' Three value-typed members have Specified flags, and the others fall back to default values
    ''' when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class DetalleSolicitudType
        Inherits Object
        
        Private codigoSolicitudField As Long
        
        ''' <summary>
        ''' fechaSolicitud and fechaEstado have no Specified flag, so a missing element leaves
        ''' Date.MinValue rather than signalling absence.
        ''' </summary>
        Private fechaSolicitudField As Date
        
        Private cocField As Long
        
        ''' <summary>
        ''' Backing flag for cocSpecified. It defaults to False, so coc is not written unless this
        ''' flag is set.
        ''' </summary>
        Private cocFieldSpecified As Boolean
        
        Private fechaEmisionCOCField As Date
        
        ''' <summary>
        ''' Backing flag for fechaEmisionCOCSpecified, following the same presence rule as
        ''' cocFieldSpecified.
        ''' </summary>
        Private fechaEmisionCOCFieldSpecified As Boolean
        
        Private estadoSolicitudField As EstadoSolicitudSimpleType
        
        Private fechaEstadoField As Date
        
        Private detalleCUITCompradorField As DetalleCUITType
        
        Private detalleTurExtCompradorField As DetalleTurExtType
        
        Private codigoMonedaField As Short
        
        ''' <summary>
        ''' Decimal keeps the exact base-10 digits from the XML. A rate such as 0.1 stays exactly
        ''' 0.1 instead of picking up binary floating-point error.
        ''' </summary>
        Private cotizacionMonedaField As Decimal
        
        Private montoPesosField As Decimal
        
        Private detalleCUITRepresentanteField As DetalleCUITType
        
        Private codigoDestinoField As Short
        
        ''' <summary>
        ''' Kept as a String, so its text passes through unparsed, and a missing element yields
        ''' Nothing.
        ''' </summary>
        Private djaiField As String
        
        Private codigoExcepcionDJAIField As Short
        
        ''' <summary>
        ''' Backing flag for codigoExcepcionDJAISpecified. When it is False, the exception code is
        ''' treated as not present, whatever codigoExcepcionDJAIField holds.
        ''' </summary>
        Private codigoExcepcionDJAIFieldSpecified As Boolean
        
        ''' <summary>
        ''' A list of numeric code/description items, Nothing when the response carries no
        ''' arrayInconsistencias wrapper.
        ''' </summary>
        Private arrayInconsistenciasField() As CodigoDescripcionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoSolicitud() As Long
            Get
                Return Me.codigoSolicitudField
            End Get
            Set
                Me.codigoSolicitudField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaSolicitud() As Date
            Get
                Return Me.fechaSolicitudField
            End Get
            Set
                Me.fechaSolicitudField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coc() As Long
            Get
                Return Me.cocField
            End Get
            Set
                Me.cocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, a request that has no coc element deserializes with cocSpecified False and
        ''' coc 0, so test this flag instead of comparing coc with 0. When building an instance for
        ''' output, set it True, or coc will be omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cocSpecified() As Boolean
            Get
                Return Me.cocFieldSpecified
            End Get
            Set
                Me.cocFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmisionCOC() As Date
            Get
                Return Me.fechaEmisionCOCField
            End Get
            Set
                Me.fechaEmisionCOCField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern for the issue date. When it is False, fechaEmisionCOC holds Date.MinValue
        ''' and should not be read as a real value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaEmisionCOCSpecified() As Boolean
            Get
                Return Me.fechaEmisionCOCFieldSpecified
            End Get
            Set
                Me.fechaEmisionCOCFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoSolicitud() As EstadoSolicitudSimpleType
            Get
                Return Me.estadoSolicitudField
            End Get
            Set
                Me.estadoSolicitudField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEstado() As Date
            Get
                Return Me.fechaEstadoField
            End Get
            Set
                Me.fechaEstadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reference-typed, so absence shows as Nothing rather than through a Specified flag. The
        ''' same holds for detalleTurExtComprador and detalleCUITRepresentante.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleCUITComprador() As DetalleCUITType
            Get
                Return Me.detalleCUITCompradorField
            End Get
            Set
                Me.detalleCUITCompradorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A second buyer-detail shape, built on TipoNumeroDocType instead of a numeric cuit. It is
        ''' independent of detalleCUITComprador, so either, both or neither may be set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleTurExtComprador() As DetalleTurExtType
            Get
                Return Me.detalleTurExtCompradorField
            End Get
            Set
                Me.detalleTurExtCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoMoneda() As Short
            Get
                Return Me.codigoMonedaField
            End Get
            Set
                Me.codigoMonedaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cotizacionMoneda() As Decimal
            Get
                Return Me.cotizacionMonedaField
            End Get
            Set
                Me.cotizacionMonedaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property montoPesos() As Decimal
            Get
                Return Me.montoPesosField
            End Get
            Set
                Me.montoPesosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleCUITRepresentante() As DetalleCUITType
            Get
                Return Me.detalleCUITRepresentanteField
            End Get
            Set
                Me.detalleCUITRepresentanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short with no flag, so an absent codigoDestino reads as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoDestino() As Short
            Get
                Return Me.codigoDestinoField
            End Get
            Set
                Me.codigoDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property djai() As String
            Get
                Return Me.djaiField
            End Get
            Set
                Me.djaiField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoExcepcionDJAI() As Short
            Get
                Return Me.codigoExcepcionDJAIField
            End Get
            Set
                Me.codigoExcepcionDJAIField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When True, codigoExcepcionDJAI was present or will be written. When False, the Short
        ''' value is only its default and carries no meaning.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoExcepcionDJAISpecified() As Boolean
            Get
                Return Me.codigoExcepcionDJAIFieldSpecified
            End Get
            Set
                Me.codigoExcepcionDJAIFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are named codigoDescripcion. A present wrapper with no items is not the same as a
        ''' Nothing array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayInconsistencias() As CodigoDescripcionType()
            Get
                Return Me.arrayInconsistenciasField
            End Get
            Set
                Me.arrayInconsistenciasField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies a person by a nested document type/number element and a single name string,
    ''' rather than by a numeric identifier as DetalleCUITType does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Class DetalleTurExtType
        Inherits Object
        
        ''' <summary>
        ''' Nested complex element. It is Nothing when absent, and its numeroDoc string keeps its
        ''' exact text.
        ''' </summary>
        Private tipoNumeroDocField As TipoNumeroDocType
        
        Private apellidoNombreField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoNumeroDoc() As TipoNumeroDocType
            Get
                Return Me.tipoNumeroDocField
            End Get
            Set
                Me.tipoNumeroDocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One combined string. The class does not split it into surname and given name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellidoNombre() As String
            Get
                Return Me.apellidoNombreField
            End Get
            Set
                Me.apellidoNombreField = value
            End Set
        End Property
    End Class
    
End Namespace
