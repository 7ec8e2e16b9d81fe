' Declares the value sets and completion-handler signatures used by the XML web service client
' types in two namespaces. The enums in rhAFIPTest map to simple types in the service's schema
' namespace. The XmlSerializer writes each member as its own name, so the spelling of a member is
' the value sent and expected on the wire. Each delegate fixes the shape of a handler that
' receives an Object sender and an args object whose class name shares the delegate's prefix. That
' args class is resolved within the delegate's own namespace. The five delegates in rhAFIP reuse
' names from rhAFIPTest but are distinct types, even where their signatures match.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIP
    
    ''' <summary>
    ''' This is the first of five delegates whose names are declared again in rhAFIPTest. The sender
    ''' is typed Object, so a handler has to cast it before it can use any member of the client
    ''' type.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub registrarRecepcionCompletedEventHandler(ByVal sender As Object, ByVal e As registrarRecepcionCompletedEventArgs)
    
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub registrarRedestinoCompletedEventHandler(ByVal sender As Object, ByVal e As registrarRedestinoCompletedEventArgs)
    
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub registrarExportacionCompletedEventHandler(ByVal sender As Object, ByVal e As registrarExportacionCompletedEventArgs)
    
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub modificarViajeCompletedEventHandler(ByVal sender As Object, ByVal e As modificarViajeCompletedEventArgs)
    
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub registrarReingresoCompletedEventHandler(ByVal sender As Object, ByVal e As registrarReingresoCompletedEventArgs)
    
End Namespace

Namespace rhAFIPTest
    
    ''' <summary>
    ''' The XmlType namespace has to equal the one in the service's schema, or the serializer will
    ''' not match this type. No member has an explicit value, so A is 0, O is 1 and R is 2. A field
    ''' of this type that was never assigned therefore reads as A.
    ''' </summary>
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum ResultadoSimpleType
        
        ''' <summary>
        ''' The serializer emits the member name, not the number. Renaming this member changes what
        ''' is sent, while reordering members only changes the underlying integers.
        ''' </summary>
        A
        
        O
        
        R
    End Enum
    
    ''' <summary>
    ''' S is 0 and N is 1, so a default value reads as S. Compare against the members instead of
    ''' converting to Boolean: with Option Strict Off, CBool of S gives False and CBool of N gives
    ''' True.
    ''' </summary>
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum SiNoSimpleType
        
        S
        
        N
    End Enum
    
    ''' <summary>
    ''' The six members take the values 0 to 5 in declaration order. TIT and DEP here are unrelated
    ''' to the members of the same names in RolAutorizadorSimpleType.
    ''' </summary>
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum GrupoSimpleType
        
        EMI
        
        TIT
        
        DEP
        
        DES
        
        OPE
        
        TRA
    End Enum
    
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum TipoEmisorSimpleType
        
        U
        
        I
    End Enum
    
    ''' <summary>
    ''' The four members take the values 0 to 3. A number with no member, such as CType(4,
    ''' TipoMovimientoSimpleType), has no name to write, so the XmlSerializer throws and nothing is
    ''' sent.
    ''' </summary>
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum TipoMovimientoSimpleType
        
        ENV
        
        CAN
        
        RET
        
        RED
    End Enum
    
    ''' <summary>
    ''' A is 0 and D is 1, and a value that was never set reads as A.
    ''' </summary>
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum AutorizacionSimpleType
        
        A
        
        D
    End Enum
    
    ''' <summary>
    ''' PE is 0, AU is 1 and RE is 2. When a response carries text that is none of these three
    ''' names, deserialization throws instead of yielding a default.
    ''' </summary>
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum EstadoAutorizacionSimpleType
        
        PE
        
        AU
        
        RE
    End Enum
    
    ''' <summary>
    ''' The members take the values 0 to 3, with ACE first. Name matching during deserialization is
    ''' case-sensitive, so lowercase text such as ace is rejected.
    ''' </summary>
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum EstadoRecepcionSimpleType
        
        ACE
        
        ACP
        
        NAC
        
        PEN
    End Enum
    
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum TipoDepositarioSimpleType
        
        E
        
        I
        
        D
    End Enum
    
    ''' <summary>
    ''' Here TIT is 0 and DEP is 1, while in GrupoSimpleType TIT is 1 and DEP is 2. Because Option
    ''' Strict is Off, assigning GrupoSimpleType.TIT directly to a variable of this type compiles
    ''' and copies the number 1, which lands on DEP. Move a value between the two enums by its
    ''' member name, for example with [Enum].Parse, instead.
    ''' </summary>
    <  _
     Global.System.SerializableAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum RolAutorizadorSimpleType
        
        TIT
        
        DEP
    End Enum
    
    ''' <summary>
    ''' The delegates from here on belong to rhAFIPTest. Each one names an args class with the same
    ''' prefix, looked up in this namespace, so renaming an args class means renaming its reference
    ''' here as well.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub autorizarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As autorizarRemitoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub anularRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As anularRemitoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCodigosDomicilioCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCodigosDomicilioCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarEstadosRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstadosRemitoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarProvinciasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarProvinciasCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarPuntosEmisionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPuntosEmisionCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarReceptoresValidosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarReceptoresValidosCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarRemitosAutorizadorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosAutorizadorCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarUnidadesVentaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUnidadesVentaCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarTiposMercaderiaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposMercaderiaCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub informarContingenciaCompletedEventHandler(ByVal sender As Object, ByVal e As informarContingenciaCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarTiposContingenciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposContingenciaCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarRemitosEmisorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosEmisorCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarRemitosReceptorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosReceptorCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPaisesCompletedEventArgs)
    
    ''' <summary>
    ''' These five repeat the names declared in rhAFIP but bind to this namespace's args classes.
    ''' Code that switches from one namespace to the other has to change both the handler type and
    ''' the args type it expects.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub registrarRecepcionCompletedEventHandler(ByVal sender As Object, ByVal e As registrarRecepcionCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub registrarRedestinoCompletedEventHandler(ByVal sender As Object, ByVal e As registrarRedestinoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub registrarExportacionCompletedEventHandler(ByVal sender As Object, ByVal e As registrarExportacionCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub modificarViajeCompletedEventHandler(ByVal sender As Object, ByVal e As modificarViajeCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub registrarReingresoCompletedEventHandler(ByVal sender As Object, ByVal e As registrarReingresoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarTiposEmbalajeCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposEmbalajeCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarAduanasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarAduanasCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub generarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As generarRemitoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub emitirRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As emitirRemitoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarUltimoRemitoEmitidoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUltimoRemitoEmitidoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarTiposComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposComprobanteCompletedEventArgs)
    
    ''' <summary>
    ''' This is the last handler type in the namespace. Adding an operation needs a new delegate
    ''' here whose args class name matches exactly.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarTiposEstadoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposEstadoCompletedEventArgs)
    
End Namespace
