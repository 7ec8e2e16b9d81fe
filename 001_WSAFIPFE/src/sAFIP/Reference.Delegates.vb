Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sAFIP
    
    ''' <summary>
    ''' Completion callback for SEGGetLast_ID. sAFIP and sAFIPTest declare the same delegate names.
    ''' If both namespaces are imported, unqualified names become ambiguous, so qualify them with
    ''' the namespace.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGGetLast_IDCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetLast_IDCompletedEventArgs)
    
    ''' <summary>
    ''' Completion callback for SEGDummy. Because sender is typed Object, a handler must cast it to
    ''' reach the proxy that raised the event, and the call's payload arrives only through e.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGDummyCompletedEventHandler(ByVal sender As Object, ByVal e As SEGDummyCompletedEventArgs)
    
    ''' <summary>
    ''' The handler runs after the asynchronous SEGAuthorize call completes or fails. The result and
    ''' any error come through e.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGAuthorizeCompletedEventHandler(ByVal sender As Object, ByVal e As SEGAuthorizeCompletedEventArgs)
    
    ''' <summary>
    ''' Completion callback for SEGGetLast_CMP. VB relaxed delegate conversion lets a handler
    ''' declared with no parameters attach to this type, but such a handler cannot read the result
    ''' carried by e.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGGetLast_CMPCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetLast_CMPCompletedEventArgs)
    
    ''' <summary>
    ''' Completion callback for SEGGetCMP. Its event args type is sAFIP's own and does not match the
    ''' sAFIPTest one.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGGetCMPCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetCMPCompletedEventArgs)
    
    ''' <summary>
    ''' Completion callback for SEGGetPARAM_Tipo_Cbte. The delegate is a Sub and returns nothing to
    ''' whatever raises it, so anything the handler computes must be stored elsewhere.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGGetPARAM_Tipo_CbteCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetPARAM_Tipo_CbteCompletedEventArgs)
    
    ''' <summary>
    ''' Completion callback for SEGGetPARAM_Tipo_IVA, with the same Object sender and typed e as the
    ''' other delegates in this namespace.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGGetPARAM_Tipo_IVACompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetPARAM_Tipo_IVACompletedEventArgs)
    
    ''' <summary>
    ''' Completion callback for SEGGetPARAM_Tipo_doc. Here e is this namespace's
    ''' SEGGetPARAM_Tipo_docCompletedEventArgs, not the sAFIPTest type of the same name.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGGetPARAM_Tipo_docCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetPARAM_Tipo_docCompletedEventArgs)
    
    ''' <summary>
    ''' Completion callback for SEGGetPARAM_MON, the last of the nine sAFIP delegates. Each of the
    ''' nine pairs with a delegate of the same name in sAFIPTest below.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub SEGGetPARAM_MONCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetPARAM_MONCompletedEventArgs)
    
End Namespace

Namespace sAFIPTest
    
    ''' <summary>
    ''' Same delegate set as sAFIP, bound to sAFIPTest's event args types. Handlers are not
    ''' interchangeable between the two namespaces.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGGetLast_IDCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetLast_IDCompletedEventArgs)
    
    ''' <summary>
    ''' sAFIPTest counterpart of sAFIP.SEGDummyCompletedEventHandler. Its GeneratedCode attribute
    ''' carries a different tool version string from the sAFIP set, and e is
    ''' sAFIPTest.SEGDummyCompletedEventArgs.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGDummyCompletedEventHandler(ByVal sender As Object, ByVal e As SEGDummyCompletedEventArgs)
    
    ''' <summary>
    ''' sAFIPTest counterpart for SEGAuthorize. A handler written for the sAFIP event cannot be
    ''' reused here unless its e parameter is retyped to the sAFIPTest args.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGAuthorizeCompletedEventHandler(ByVal sender As Object, ByVal e As SEGAuthorizeCompletedEventArgs)
    
    ''' <summary>
    ''' sAFIPTest counterpart for SEGGetLast_CMP, with the same two-parameter shape.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGGetLast_CMPCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetLast_CMPCompletedEventArgs)
    
    ''' <summary>
    ''' sAFIPTest counterpart for SEGGetCMP, bound to sAFIPTest.SEGGetCMPCompletedEventArgs.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGGetCMPCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetCMPCompletedEventArgs)
    
    ''' <summary>
    ''' sAFIPTest counterpart for SEGGetPARAM_Tipo_Cbte.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGGetPARAM_Tipo_CbteCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetPARAM_Tipo_CbteCompletedEventArgs)
    
    ''' <summary>
    ''' sAFIPTest counterpart for SEGGetPARAM_Tipo_IVA.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGGetPARAM_Tipo_IVACompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetPARAM_Tipo_IVACompletedEventArgs)
    
    ''' <summary>
    ''' sAFIPTest counterpart for SEGGetPARAM_Tipo_doc.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGGetPARAM_Tipo_docCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetPARAM_Tipo_docCompletedEventArgs)
    
    ''' <summary>
    ''' sAFIPTest counterpart for SEGGetPARAM_MON. Code that switches between sAFIP and sAFIPTest
    ''' must change every handler type and args type together, because the two delegates in each of
    ''' the nine pairs do not convert into each other.
    ''' </summary>
    <  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub SEGGetPARAM_MONCompletedEventHandler(ByVal sender As Object, ByVal e As SEGGetPARAM_MONCompletedEventArgs)
    
End Namespace
