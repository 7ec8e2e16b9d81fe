Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace vsenasatest
    
    ''' <summary>
    ''' Request and response messages of the operations of IWebServiceSenasaPortType, wrapped in
    ''' an element named after the operation, arguments arg0..argN in order, the result in the
    ''' element return.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransacciones", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class saveTransacciones
        
        ''' <summary>
        ''' Each array item is written as its own arg0 element directly inside the wrapper, with no
        ''' container element. A Nothing array and an empty array both produce no arg0 elements, so
        ''' the service cannot tell them apart.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0() As transaccionSenasaDTO
        
        ''' <summary>
        ''' The MessageBodyMember Order values decide the element sequence, not the order of the
        ''' fields in the class. Order:=1 puts arg1 after every arg0 item and before arg2. A Nothing
        ''' string is left out of the message, while an empty string is still written as an empty
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' Unqualified form writes the element name without the service namespace, even though the
        ''' wrapper element itself is in that namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' The parameterless constructor lets an instance be created first and its fields filled
        ''' afterwards. With it, every field starts as Nothing, so each one that should carry data
        ''' must be set before the call.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments map by position: the first becomes the arg0 items, the second arg1, and the
        ''' third arg2.
        ''' </summary>
        Public Sub New(ByVal arg0() As transaccionSenasaDTO, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            ' The array reference is stored, not copied. Items the caller changes after
            ' construction but before the call are the ones that get sent.
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply body must hold a saveTransaccionesResponse element in the service namespace,
    ''' containing one return element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransaccionesResponse", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class saveTransaccionesResponse
        
        ''' <summary>
        ''' The field name is bracketed because Return is a Visual Basic keyword, but the element
        ''' name is still return. If the reply has no return element, this stays Nothing, so check
        ''' it before reading resultado or errores.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        ''' <summary>
        ''' Used when a reply is read: the object is created first and [return] is filled from the
        ''' XML afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a reply object with its result already in place, for example in a stub standing
        ''' in for the service.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request with nineteen body parts in a fixed sequence: seventeen strings, arg0 through arg16,
    ''' then two Long values, arg17 and arg18.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesAlertadas", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesAlertadas
        
        ''' <summary>
        ''' Each string part is optional on the wire. One left as Nothing is omitted, while one set
        ''' to an empty string still produces an empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        ''' <summary>
        ''' The Order values run from 0 to 18 with no gaps and match the numbers in the field names.
        ''' Changing one Order moves that element relative to the others in the outgoing request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg8 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg9 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg10 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg11 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg12 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg13 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg14 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg15 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=16),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg16 As String
        
        ''' <summary>
        ''' Long is a value type and has no companion Specified flag, so this element is always
        ''' written. Leaving it unset sends 0 rather than omitting it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=17),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg17 As Long
        
        ''' <summary>
        ''' Like arg17, this is present in every request and is 0 when never assigned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=18),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg18 As Long
        
        ''' <summary>
        ''' After this constructor every string is Nothing and both Long values are 0. Fields not
        ''' assigned later are omitted (strings) or sent as 0 (Longs).
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Option Strict is Off, so a number passed in a String position is converted to its text,
        ''' and a numeric string passed as arg17 or arg18 is converted to Long. Swapping two
        ''' arguments therefore still compiles. A string that is not a number in a Long position
        ''' throws InvalidCastException at the call, before this constructor runs.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As String, ByVal arg16 As String, ByVal arg17 As Long, ByVal arg18 As Long)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
            Me.arg3 = arg3
            Me.arg4 = arg4
            Me.arg5 = arg5
            Me.arg6 = arg6
            Me.arg7 = arg7
            Me.arg8 = arg8
            Me.arg9 = arg9
            Me.arg10 = arg10
            Me.arg11 = arg11
            Me.arg12 = arg12
            Me.arg13 = arg13
            Me.arg14 = arg14
            Me.arg15 = arg15
            Me.arg16 = arg16
            ' Values are copied one to one with no checks, so any format or range rule the service
            ' applies is left to the caller.
            Me.arg17 = arg17
            Me.arg18 = arg18
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for getTransaccionesAlertadas. Its single part is typed as the paged result, so
    ''' records and page count arrive in one object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesAlertadasResponse", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesAlertadasResponse
        
        ''' <summary>
        ''' This is Nothing if the reply lacks a return element. Even when it is present, list may
        ''' be Nothing or an empty array, so test both before iterating.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As resultadoTransaccionSenasaPaginadoWS
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result reference as given.
        ''' </summary>
        Public Sub New(ByVal [return] As resultadoTransaccionSenasaPaginadoWS)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike the other requests, this one begins with a Long part rather than a string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelaTransac", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendCancelaTransac
        
        ''' <summary>
        ''' This element is always written because a Long cannot be Nothing, so an unset value goes
        ''' out as 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' With this constructor arg0 is 0 and both strings are Nothing. Only arg0 reaches the wire
        ''' unless the strings are set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' With Option Strict Off, a numeric string passed as arg0 is converted to Long at the
        ''' call. For example, "42" becomes 42, while text that is not a number throws
        ''' InvalidCastException.
        ''' </summary>
        Public Sub New(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply shares the webServiceResult type with saveTransacciones, sendAlertaTransacc and
    ''' sendConfirmaTransacc, so one routine can read codigoTransaccion, errores and resultado for
    ''' all four.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelaTransacResponse", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendCancelaTransacResponse
        
        ''' <summary>
        ''' This is Nothing when the reply carries no return element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request whose third part is a repeated list of Long values.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendAlertaTransacc", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendAlertaTransacc
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' Each Long becomes its own arg2 element after arg0 and arg1. For example, an array of
        ''' three values gives three arg2 elements, and a Nothing or empty array gives none.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("arg2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2() As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array is kept by reference, so changing its items before the call changes what is
        ''' sent.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As Long)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendAlertaTransaccResponse", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendAlertaTransaccResponse
        
        ''' <summary>
        ''' This is Nothing when the reply has no return element. Otherwise it is read the same way
        ''' as the other webServiceResult replies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request whose third part repeats confirmacionTransaccionSenasaDTO items after two strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendConfirmaTransacc", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendConfirmaTransacc
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' Each item is written as its own arg2 element. IsNullable is not set here, unlike errores
        ''' and list in the result types, so a Nothing item inside the array is skipped rather than
        ''' sent as xsi:nil.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("arg2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2() As confirmacionTransaccionSenasaDTO
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the array reference without copying it. Items added to or changed in the array
        ''' before the call are what the service receives.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As confirmacionTransaccionSenasaDTO)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply for sendConfirmaTransacc has the same shape as the other webServiceResult replies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendConfirmaTransaccResponse", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendConfirmaTransaccResponse
        
        ''' <summary>
        ''' This is Nothing if the reply omits return, so check it before reading the result flags.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request with sixteen string parts, arg0 through arg15, and no numeric parts. By contrast,
    ''' getTransaccionesAlertadas adds two Long parts after seventeen strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransacciones", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransacciones
        
        ''' <summary>
        ''' As in the other requests, a Nothing string is omitted and an empty string is sent as an
        ''' empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg8 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg9 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg10 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg11 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg12 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg13 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg14 As String
        
        ''' <summary>
        ''' Order:=15 is the last part, so no element follows it inside the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg15 As String
        
        ''' <summary>
        ''' All sixteen fields start as Nothing, so a request built this way and sent unchanged
        ''' carries only an empty wrapper element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Every parameter is a String, so arguments given in the wrong order are not caught by the
        ''' compiler and are stored exactly as passed.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
            Me.arg3 = arg3
            Me.arg4 = arg4
            Me.arg5 = arg5
            Me.arg6 = arg6
            Me.arg7 = arg7
            Me.arg8 = arg8
            Me.arg9 = arg9
            Me.arg10 = arg10
            Me.arg11 = arg11
            Me.arg12 = arg12
            Me.arg13 = arg13
            Me.arg14 = arg14
            Me.arg15 = arg15
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply typed as the paged result, the same as for getTransaccionesAlertadas.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesResponse", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesResponse
        
        ''' <summary>
        ''' This is Nothing if the reply lacks return. When it is present, its list and page count
        ''' are read as described on the result type.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As resultadoTransaccionSenasaPaginadoWS
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result reference without copying it.
        ''' </summary>
        Public Sub New(ByVal [return] As resultadoTransaccionSenasaPaginadoWS)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
End Namespace
