' Declares XML-serializable enumerations for the lpgAFIP service types, plus eight
' completion-callback delegates for its operations. Each enum carries XmlTypeAttribute with the
' service's XML namespace, so XmlSerializer writes and reads a member as the text of its name; for
' example, LpgSiNoType.S is written as S. The exception is LsgTipoComprobanteFacturaType, whose
' members map to numeric strings through XmlEnumAttribute. The delegates share the sender and
' ...CompletedEventArgs shape of the other delegate files, one per operation name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    ''' <summary>
    ''' Members take integer values from 0 in declaration order, so P is 0 and E is 3. An enum field
    ''' left unset therefore holds P and is serialized as P, unless the class holding the field says
    ''' otherwise.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute()>  _
    Public Enum CgTipoCertificadoType
        
        '''<remarks/>
        P
        
        '''<remarks/>
        R
        
        '''<remarks/>
        T
        
        '''<remarks/>
        E
    End Enum
    
    ''' <summary>
    ''' XmlSerializer matches incoming text against the member names exactly. CTG, FC and CPE are
    ''' accepted, and any other text, including a lowercase ctg, makes deserialization fail with an
    ''' exception.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute()>  _
    Public Enum CgTipoCtgType
        
        '''<remarks/>
        CTG
        
        '''<remarks/>
        FC
        
        '''<remarks/>
        CPE
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute()>  _
    Public Enum CgTipoRubroType
        
        '''<remarks/>
        B
        
        '''<remarks/>
        R
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute()>  _
    Public Enum CgTipoTitularGranoType
        
        '''<remarks/>
        P
        
        '''<remarks/>
        T
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute()>  _
    Public Enum LpgEsCanjeType
        
        '''<remarks/>
        P
        
        '''<remarks/>
        T
        
        '''<remarks/>
        N
    End Enum
    
    ''' <summary>
    ''' Under Option Strict Off, an Integer can be assigned to a variable of this type without a
    ''' cast. A value outside 0 to 2, such as 5, is stored as is and then cannot be serialized,
    ''' because it matches none of AC, PA or AN.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute()>  _
    Public Enum LpgEstadoCertificadoType
        
        '''<remarks/>
        AC
        
        '''<remarks/>
        PA
        
        '''<remarks/>
        AN
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute()>  _
    Public Enum LpgSiNoType
        
        '''<remarks/>
        S
        
        '''<remarks/>
        N
    End Enum
    
    ''' <summary>
    ''' XmlEnumAttribute fixes the XML text of each member, while the integer values stay 0 to 4 in
    ''' declaration order. Item34 is written as 34 but CInt(Item34) is 1, and Item39, written as 39,
    ''' has the integer value 4. Converting the XML text to a number and casting it to this enum
    ''' therefore gives the wrong member or an undefined one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute()>  _
    Public Enum LsgTipoComprobanteFacturaType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("1")>  _
        Item1
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("34")>  _
        Item34
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("51")>  _
        Item51
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("63")>  _
        Item63
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("39")>  _
        Item39
    End Enum
    
    ''' <summary>
    ''' The eight lpgAFIP delegate types share the (sender As Object, e As ...CompletedEventArgs)
    ''' shape. This namespace has no Test twin in these files, so each of these names refers to
    ''' exactly one type within them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub ajustePorContratoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ajustePorContratoConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub ajusteXCoeConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ajusteXCoeConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub ajusteXNroOrdenConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ajusteXNroOrdenConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub asociarLiquidacionAContratoCompletedEventHandler(ByVal sender As Object, ByVal e As asociarLiquidacionAContratoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub campaniasConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As campaniasConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub cgAutorizarCompletedEventHandler(ByVal sender As Object, ByVal e As cgAutorizarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub cgBuscarCertConSaldoDisponibleCompletedEventHandler(ByVal sender As Object, ByVal e As cgBuscarCertConSaldoDisponibleCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub cgBuscarCtgCompletedEventHandler(ByVal sender As Object, ByVal e As cgBuscarCtgCompletedEventArgs)
    
End Namespace
