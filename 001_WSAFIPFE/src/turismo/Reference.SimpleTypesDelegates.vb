' Declares the simple value sets and completion-handler signatures used by the XML web service
' client types in the turismo namespace. The three enums map to simple types in the service's
' schema namespace, and the XmlSerializer writes each member under its own name. Each delegate
' fixes the shape of a handler that gets an Object sender and an args object whose class shares
' the delegate's prefix. SiNoSimpleType and ResultadoSimpleType repeat names used in rhAFIPTest,
' but they are separate types bound to another schema namespace, so values cannot be exchanged
' between the two.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismo
    
    ''' <summary>
    ''' S is 0 and N is 1, so an unset value reads as S. The XmlType namespace differs from the
    ''' rhAFIPTest type of the same name, so the serializer will not accept one in place of the
    ''' other.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Enum SiNoSimpleType
        
        S
        
        N
    End Enum
    
    ''' <summary>
    ''' A is 0, O is 1 and R is 2. If a response carries text outside these three names,
    ''' deserialization throws, so a new code added by the service surfaces as an exception.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Enum ResultadoSimpleType
        
        A
        
        O
        
        R
    End Enum
    
    ''' <summary>
    ''' A is 0 and E is 1. Renaming a member changes the text written to the XML.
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
    ''' Each delegate from here on names its args class by the matching prefix, resolved in this
    ''' namespace, so renaming an args class also means updating its delegate.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub autorizarComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As autorizarComprobanteCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCUITsPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCUITsPaisesCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCodigosItemTurismoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCodigosItemTurismoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarComprobanteTipoPVentaNroCompletedEventHandler(ByVal sender As Object, ByVal e As consultarComprobanteTipoPVentaNroCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCondicionesIVACompletedEventHandler(ByVal sender As Object, ByVal e As consultarCondicionesIVACompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCotizacionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCotizacionCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarFormasPagoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarFormasPagoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarMonedasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarMonedasCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarNovedadesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarNovedadesCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPaisesCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarPuntosVentaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPuntosVentaCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarRelacionEmisorReceptorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRelacionEmisorReceptorCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposComprobantesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposComprobantesCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposCuentaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposCuentaCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposDatosAdicionalesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposDatosAdicionalesCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposDocumentoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposDocumentoCompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposIVACompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposIVACompletedEventArgs)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposItemCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposItemCompletedEventArgs)
    
    ''' <summary>
    ''' This is the last handler type. Adding an operation needs a delegate here whose args class
    ''' name matches exactly.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposTarjetaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposTarjetaCompletedEventArgs)
    
End Namespace
