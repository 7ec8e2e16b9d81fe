Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace anmat
    
    ''' <summary>
    ''' Request and response messages of the operations, wrapped in an element named after the
    ''' operation, arguments arg0..argN in order, the result in the element return.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendConfirmaTransacc", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendConfirmaTransacc
        
        ''' <summary>
        ''' Serialized as the first child inside the wrapper element. The Unqualified form writes
        ''' the child with no namespace, so only the wrapper carries the service namespace. A string
        ''' left as Nothing is omitted from the body rather than written as an empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        ''' <summary>
        ''' Order 1 puts this element right after arg0. The Order values, not the order in which
        ''' fields are declared, fix the sequence of elements in the body. Renumbering them changes
        ''' the XML this message produces.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' Because the XmlElement attribute names the element, the array is written flat. Each item
        ''' becomes its own arg2 element directly under the wrapper, with no enclosing list element.
        ''' For example, three items yield three consecutive arg2 elements after arg1, while an
        ''' empty array or Nothing yields none.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("arg2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2() As confirmacionTransaccionDTO
        
        ''' <summary>
        ''' Parameterless constructor for building the message field by field, as happens when a
        ''' message is read. Both strings and the array start as Nothing, so a message sent without
        ''' setting them omits all three kinds of element.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments are assigned by position, matching Order 0, 1 and 2. If a caller swaps the two
        ''' String arguments, the code still compiles but each value lands in the other's element.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As confirmacionTransaccionDTO)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            ' Only the array reference is stored; the items are not copied. Any change the caller
            ' makes to that array's items before the message is serialized shows up in the arg2
            ' elements that are sent.
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to the confirm request, wrapped in an element named after the operation plus Response.
    ''' It is the only reply in this set whose single result is a webServiceConfirmResult rather
    ''' than one of the other result types.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendConfirmaTransaccResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendConfirmaTransaccResponse
        
        ''' <summary>
        ''' The brackets escape the keyword Return, so the field, and therefore the element, is
        ''' named return. It is the reply's only body member, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceConfirmResult
        
        ''' <summary>
        ''' Leaves [return] as Nothing until it is filled in; a reply built this way and serialized
        ''' carries an empty wrapper.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result unchanged. Passing Nothing is accepted and gives the same empty
        ''' wrapper as the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceConfirmResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Cancel request with three body members. Unlike the confirm request it opens with a Long
    ''' rather than a String, so its first element holds a 64-bit integer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransacc", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendCancelacTransacc
        
        ''' <summary>
        ''' Long is a value type, so this element is always written. After the parameterless
        ''' constructor it holds 0 and is sent as 0, where a Nothing string would simply be left
        ''' out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As Long
        
        ''' <summary>
        ''' Position 1, written after the Long. As a String it is dropped from the body when
        ''' Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' The last element of the cancel request, at Order 2. The partial-cancel request below
        ''' repeats these first three members and types, then adds two more strings.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' Leaves arg0 at 0 and both strings at Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' With Option Strict Off, a String passed for the Long arg0 compiles and is converted at
        ''' run time. For example, "42" becomes 42, while a non-numeric string throws
        ''' InvalidCastException before the message exists.
        ''' </summary>
        Public Sub New(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to the cancel request. Its webServiceResult type is shared by the alert, medicines,
    ''' partial-cancel and DHSerie replies, so code that reads that type serves all five.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendCancelacTransaccResponse
        
        ''' <summary>
        ''' The single result, at Order 0, in an unqualified return element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given reference; it is not validated or copied.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' The widest request here, with 21 body members, arg0 through arg20. The Long members sit at
    ''' positions 2, 7, 16, 19 and 20; the other sixteen are strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesNoConfirmadas", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesNoConfirmadas
        
        ''' <summary>
        ''' First of the string members. Each String that is left as Nothing is omitted, so the
        ''' service may receive fewer than 21 elements.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' The first Long. Like every Long in this class it is always sent, as 0 if never assigned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As String
        
        ''' <summary>
        ''' The second Long, at position 7, between two runs of strings. A caller must put a number
        ''' here, not text, or the implicit conversion in the constructor fails.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As Long
        
        ''' <summary>
        ''' Strings continue from position 8 through 15. Eight String parameters in a row means an
        ''' argument shifted by one place still compiles, pushing every later value into the wrong
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg8 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg9 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg10 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg11 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg12 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg13 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg14 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg15 As String
        
        ''' <summary>
        ''' The third Long, at Order 16, after the long run of strings.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=16),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg16 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=17),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg17 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=18),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg18 As String
        
        ''' <summary>
        ''' The last two members, at positions 19 and 20, are both Long. Both are written even when
        ''' 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=19),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg19 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=20),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg20 As Long
        
        ''' <summary>
        ''' Leaves the sixteen strings as Nothing and the five Longs as 0. Serializing it at once
        ''' therefore produces only the five Long elements inside the wrapper.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes all 21 values in Order sequence. Under Option Strict Off, a Double passed for a
        ''' Long is rounded to even: 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As Long, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As String, ByVal arg16 As Long, ByVal arg17 As String, ByVal arg18 As String, ByVal arg19 As Long, ByVal arg20 As Long)
            MyBase.New
            ' The assignments run in the same order as the parameters and do no checks, so each
            ' field holds exactly what was passed, Nothing included.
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
            Me.arg17 = arg17
            Me.arg18 = arg18
            Me.arg19 = arg19
            ' After this last assignment every member is set. The object is sent as it stands,
            ' with no defaults filled in for Nothing strings.
            Me.arg20 = arg20
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply carrying a transaccionesNoConfirmadasWSResult. The alerted-own-shipments reply below
    ''' uses the same result type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesNoConfirmadasResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesNoConfirmadasResponse
        
        ''' <summary>
        ''' Single result, at Order 0, named return.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As transaccionesNoConfirmadasWSResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the reference as given.
        ''' </summary>
        Public Sub New(ByVal [return] As transaccionesNoConfirmadasWSResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Alert request made of two strings followed by a list of Long values.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendAlertaTransacc", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendAlertaTransacc
        
        ''' <summary>
        ''' First element, at Order 0, left out when Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' Flattened into repeated arg2 elements, one per value. For example, {5, 9} produces two
        ''' arg2 elements holding 5 and 9, in array order, after arg1. An empty array or Nothing
        ''' produces none.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute("arg2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2() As Long
        
        ''' <summary>
        ''' Leaves the array as Nothing, so no arg2 element is written unless the field is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array is kept by reference. Changing a value in it after construction changes what
        ''' is sent.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As Long)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to the alert request, holding a webServiceResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendAlertaTransaccResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendAlertaTransaccResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result; Nothing leaves the wrapper empty.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Medicines request. Here the list comes first, at Order 0, so all the arg0 elements are
    ''' written before arg1 and arg2, the reverse of the confirm request, where the list is last.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendMedicamentos", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendMedicamentos
        
        ''' <summary>
        ''' Each medicamentosDTO item becomes its own arg0 element directly under the wrapper. For
        ''' example, two items produce two arg0 elements and then arg1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0() As medicamentosDTO
        
        ''' <summary>
        ''' The first scalar member, following however many arg0 elements the array produced.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' Leaves the array and both strings as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array parameter comes first here, unlike the confirm and alert constructors, where
        ''' it comes last. Callers moving between these requests must reorder their arguments.
        ''' </summary>
        Public Sub New(ByVal arg0() As medicamentosDTO, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            ' Stores the caller's array reference; no copy is made.
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to the medicines request, with a webServiceResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendMedicamentosResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendMedicamentosResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given result.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Stock query with 11 body members: strings at positions 0 to 4, 6, 7 and 8, and Longs at 5, 9
    ''' and 10.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getConsultaStock", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getConsultaStock
        
        ''' <summary>
        ''' The first of five leading strings. Any of them left as Nothing is omitted from the
        ''' query.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        ''' <summary>
        ''' The only Long among the first nine members. It is always sent, as 0 if unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg8 As String
        
        ''' <summary>
        ''' The query ends with two Longs, at positions 9 and 10, both always written.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg9 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg10 As Long
        
        ''' <summary>
        ''' Leaves the eight strings as Nothing and the three Longs as 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Eleven positional arguments whose types alternate irregularly. With Option Strict Off, a
        ''' String passed for arg5, arg9 or arg10 is converted at run time and throws
        ''' InvalidCastException if it is not numeric.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As Long, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As Long, ByVal arg10 As Long)
            MyBase.New
            ' Copies each argument into the member with the same index; no value is checked.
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
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply holding a consultaStockWSResult, a result type no other reply here uses.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getConsultaStockResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getConsultaStockResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As consultaStockWSResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result reference.
        ''' </summary>
        Public Sub New(ByVal [return] As consultaStockWSResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request with 16 body members. The types at positions 0 through 13 match the
    ''' unconfirmed-transactions request exactly, with Longs at 2 and 7. It then ends with Longs at
    ''' 14 and 15 instead of continuing with strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getEnviosPropiosAlertados", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getEnviosPropiosAlertados
        
        ''' <summary>
        ''' First string member. Like every String here, it is omitted when Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' The first Long, at position 2, always written.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As String
        
        ''' <summary>
        ''' The second Long, at position 7.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg8 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg9 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg10 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg11 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg12 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg13 As String
        
        ''' <summary>
        ''' The two closing Longs, at 14 and 15, are where this request's layout departs from the
        ''' unconfirmed-transactions request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg14 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg15 As Long
        
        ''' <summary>
        ''' Leaves the twelve strings as Nothing and the four Longs as 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sixteen positional arguments in Order sequence. Because its first fourteen types match
        ''' the 21-argument request, an argument list copied from that call compiles up to that
        ''' point, so the differences from position 14 on need attention.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As Long, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As Long, ByVal arg15 As Long)
            MyBase.New
            ' Plain positional copies, with no checks.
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
    ''' Reply whose result type, transaccionesNoConfirmadasWSResult, is the same as the
    ''' unconfirmed-transactions reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getEnviosPropiosAlertadosResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getEnviosPropiosAlertadosResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As transaccionesNoConfirmadasWSResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the result reference as given.
        ''' </summary>
        Public Sub New(ByVal [return] As transaccionesNoConfirmadasWSResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Partial cancel request with five body members: the same Long and two strings as the full
    ''' cancel request, followed by two more strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccParcial", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendCancelacTransaccParcial
        
        ''' <summary>
        ''' A Long, always written, 0 when unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' The members at positions 3 and 4 are what the full cancel request does not have.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        ''' <summary>
        ''' Leaves arg0 at 0 and the four strings as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Five arguments in Order sequence. The four trailing strings can be swapped at a call
        ''' site without a compile error.
        ''' </summary>
        Public Sub New(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String)
            MyBase.New
            ' Assigns in parameter order, with no validation.
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
            Me.arg3 = arg3
            Me.arg4 = arg4
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to the partial cancel, carrying a webServiceResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccParcialResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendCancelacTransaccParcialResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Transactions query with 18 body members: Longs at positions 2, 6, 15, 16 and 17, strings
    ''' everywhere else.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWS", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesWS
        
        ''' <summary>
        ''' First string member, omitted when Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' The first Long, always written.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As String
        
        ''' <summary>
        ''' The second Long, at position 6; the strings from 7 to 14 follow it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg8 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg9 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg10 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg11 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg12 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg13 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg14 As String
        
        ''' <summary>
        ''' Three Longs close the request, at positions 15, 16 and 17. All of them are sent even
        ''' when 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg15 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=16),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg16 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=17),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg17 As Long
        
        ''' <summary>
        ''' Leaves the thirteen strings as Nothing and the five Longs as 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Eighteen positional arguments. Under Option Strict Off, a Double passed for a Long
        ''' rounds to even, so 6.5 becomes 6 and 7.5 becomes 8.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As Long, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As Long, ByVal arg16 As Long, ByVal arg17 As Long)
            MyBase.New
            ' Straight copies in Order sequence.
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
            Me.arg17 = arg17
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply carrying a transaccionesWSResult, a result type that only this reply uses.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWSResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesWSResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As transaccionesWSResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the result reference.
        ''' </summary>
        Public Sub New(ByVal [return] As transaccionesWSResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Catalogue lookup with 8 body members: six strings at positions 0 to 5, then two Longs at 6
    ''' and 7.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTIN", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGTIN
        
        ''' <summary>
        ''' First of the six strings, dropped from the body when Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As String
        
        ''' <summary>
        ''' The first of the two trailing Longs, always written, 0 if unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As Long
        
        ''' <summary>
        ''' Leaves the six strings as Nothing and both Longs as 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Eight positional arguments, strings first and then Longs, matching Order 0 to 7.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As Long, ByVal arg7 As Long)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
            Me.arg3 = arg3
            Me.arg4 = arg4
            Me.arg5 = arg5
            Me.arg6 = arg6
            Me.arg7 = arg7
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply carrying a catalogoGTINResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTINResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGTINResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As catalogoGTINResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given result.
        ''' </summary>
        Public Sub New(ByVal [return] As catalogoGTINResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Catalogue lookup with 10 body members: strings at 0 to 4, Longs at 5 to 8, and a final
    ''' String at 9. It is the only request with Long members whose last member is a String.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLN", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGLN
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        ''' <summary>
        ''' The first of four consecutive Longs, each always written.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg8 As Long
        
        ''' <summary>
        ''' The trailing String, at Order 9. It is omitted when Nothing, so the body can end with
        ''' the Long at position 8.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg9 As String
        
        ''' <summary>
        ''' Leaves the six strings as Nothing and the four Longs as 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Ten positional arguments. Mixing up the String at arg9 with the Long at arg8 compiles
        ''' under Option Strict Off but converts at run time, failing on non-numeric text.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As Long, ByVal arg6 As Long, ByVal arg7 As Long, ByVal arg8 As Long, ByVal arg9 As String)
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
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply carrying a catalogoGLNResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLNResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGLNResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As catalogoGLNResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result.
        ''' </summary>
        Public Sub New(ByVal [return] As catalogoGLNResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as the medicines request: a list at Order 0 and two strings after it. The list
    ''' items are medicamentosDTODHSerie instead of medicamentosDTO.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendMedicamentosDHSerie", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendMedicamentosDHSerie
        
        ''' <summary>
        ''' Each item is written as its own arg0 element, with no wrapper list. An empty array or
        ''' Nothing sends none, leaving only arg1 and arg2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0() As medicamentosDTODHSerie
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' Leaves the array and both strings as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The array comes first, as in the medicines request. The caller's array is stored by
        ''' reference, not copied.
        ''' </summary>
        Public Sub New(ByVal arg0() As medicamentosDTODHSerie, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to the DHSerie request, holding a webServiceResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendMedicamentosDHSerieResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendMedicamentosDHSerieResponse
        
        ''' <summary>
        ''' The return element, at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given result reference; Nothing leaves the wrapper empty.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
End Namespace
