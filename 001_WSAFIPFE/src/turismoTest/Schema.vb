Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Types that the turismoTest proxy uses and no file of turismoTest declares. They are the same schema types
' that turismo declares for the same service, with the same XML namespace and element names.

Namespace turismoTest
    
    ''' <summary>
    ''' A is 0 and E is 1, so an unassigned field holds A. The serialized text is the member name.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Enum CodigoTipoAutorizacionSimpleType
        
        A
        
        E
    End Enum
    
    ''' <summary>
    ''' A, O and R hold 0, 1 and 2, like the rhAFIPTest enum of the same name. An implicit numeric
    ''' conversion between the two picks the right member only while both keep this order.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Enum ResultadoSimpleType
        
        ''' <summary>
        ''' A is member zero, so an unassigned result field holds A.
        ''' </summary>
        A
        
        O
        
        R
    End Enum
    
    ''' <summary>
    ''' Same name and members as SiNoSimpleType in rhAFIPTest, but bound to the CTService XML
    ''' namespace, so the two are distinct types. Convert by name, for example with ToString and
    ''' [Enum].Parse, not by implicit numeric conversion.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Enum SiNoSimpleType
        
        S
        
        N
    End Enum
    
End Namespace
