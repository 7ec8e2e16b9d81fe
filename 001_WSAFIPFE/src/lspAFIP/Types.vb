' Declares XML-serializable data classes and enums for the wslsp service in the lspAFIP namespace:
' the Auth header, the province and locality lookup request and responses, and the adjustment,
' VAT-exemption and DTE code enums. Each class only holds private fields behind properties that
' store and return values without checks. Every element is written unqualified under one XML type
' namespace, so XmlSerializer decides the wire shape from the attributes alone. Option Strict Off
' lets callers assign loosely typed values, such as a numeric String, to the Short and Long
' properties; the conversion happens at run time and fails there if the text is not numeric.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Types that the wslsp proxy (LspService) and Factura's lsp methods use and no file of this folder declares.
' Written from those uses: members, element names and XML namespace follow the existing types.

Namespace lspAFIP
    
    ''' <summary>
    ''' Ticket data sent as the unqualified auth element of every operation but dummy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class Auth
        
        Private tokenField As String
        
        Private signField As String
        
        Private cuitField As Long
        
        ''' <summary>
        ''' A token left as Nothing is not written at all, because XmlSerializer skips null
        ''' references that are not marked nullable, so the request goes out with no token element
        ''' rather than an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The sign follows the same rule as the token: Nothing omits the element, while an empty
        ''' String writes an empty sign element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        ''' <summary>
        ''' cuit is a value type with no Specified companion, so it is always serialized and goes
        ''' out as 0 when never set. Long is needed because numbers above Integer's 2,147,483,647
        ''' maximum do not fit in Integer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Credit (C) or debit (D) adjustment.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Enum TipoAjuste
        
        ''' <summary>
        ''' XmlSerializer writes the member name as element text, so C goes out as "C". C has the
        ''' implicit value 0, which makes it the value of any TipoAjuste field that is never
        ''' assigned.
        ''' </summary>
        C
        
        D
    End Enum
    
    ''' <summary>
    ''' Reason an item carries no VAT. The order gives the codes 0 to 3 that Factura's callers accept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Enum TipoIVANulo
        
        ''' <summary>
        ''' The values are implicit, starting at 0. Inserting a member before TF, or reordering
        ''' members, renumbers everything after it and breaks any code that casts an Integer code to
        ''' this enum.
        ''' </summary>
        NG
        
        EX
        
        NA
        
        TF
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Enum TipoDTEAvicola
        
        E
        
        I
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarProvinciasRespuesta
        
        Private provinciaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        ''' <summary>
        ''' XmlElement on an array writes each item as a sibling provincia element with no wrapper
        ''' element. When a response carries no provincia elements, the property can stay Nothing,
        ''' so check for Nothing before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("provincia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property provincia() As CodigoDescripcion()
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray plus XmlArrayItem nests the items as error children inside one errores wrapper.
        ''' IsNullable false means an item that is Nothing gets no xsi:nil element. A response with
        ''' no errors leaves this Nothing, which is the usual success test.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarLocalidadesPorProvinciaSolicitud
        
        ''' <summary>
        ''' A Short with no Specified flag is always sent, as 0 if unset. Short holds at most 32767,
        ''' so assigning a larger number under Option Strict Off fails at run time when it is
        ''' converted.
        ''' </summary>
        Private codProvinciaField As Short
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvincia() As Short
            Get
                Return Me.codProvinciaField
            End Get
            Set
                Me.codProvinciaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarLocalidadesPorProvinciaRespuesta
        
        Private localidadField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        ''' <summary>
        ''' Each localidad item is a separate unwrapped element, the same layout as provincia in
        ''' ConsultarProvinciasRespuesta.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("localidad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As CodigoDescripcion()
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Errors come wrapped as errores with error children, matching the province response, so
        ''' one routine can read the errors of both.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class
    
End Namespace
