Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Enumerations that the wscoc proxy (COCService) and its types use and no file of this folder declares.
' No caller in this library sets or reads a particular member; the members are the codes of the
' service's published schema (not checked against a live service here).

Namespace ocAFIPTest
    
    ''' <summary>
    ''' Approved, observed or rejected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Enum ResultadoSimpleType
        
        A
        
        O
        
        R
    End Enum
    
    ''' <summary>
    ''' State of a currency purchase request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Enum EstadoSolicitudSimpleType
        
        OT
        
        CO
        
        DC
        
        DB
        
        AN
        
        CA
    End Enum
    
    ''' <summary>
    ''' State that informarSolicitudCompraDivisa reports for a request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Enum NuevoEstadoSimpleType
        
        CO
        
        DC
        
        DB
    End Enum
    
    ''' <summary>
    ''' Group of purchase destinations in consultarDestinosCompra.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Public Enum TipoDestinoSimpleType
        
        T
        
        F
    End Enum
    
End Namespace
