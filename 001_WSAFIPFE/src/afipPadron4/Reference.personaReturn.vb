' Holds the XML-mapped reply classes and the async-completion argument classes for a SOAP person
' lookup. XmlSerializer fills metadata and personaReturn from unqualified child elements of a
' response. An asynchronous call's outcome reaches handlers as a CompletedEventArgs object built
' from an InvokeCompletedEventArgs. Reading its Result either rethrows a recorded failure or
' cancellation, or casts the first slot of the result array.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipPadron4
    
    ''' <summary>
    ''' Child elements carry no namespace because each property is Form Unqualified, while the
    ''' XmlType namespace applies to the type itself; XmlSerializer ignores elements whose name or
    ''' namespace does not match, so a schema mismatch leaves properties at their defaults instead
    ''' of failing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class metadata
        
        Private fechaHoraField As Date
        
        ''' <summary>
        ''' Companion flag for fechaHora: XmlSerializer writes fechaHora only while this is True and
        ''' sets it to True when the element appears in a reply, so a default Date with this False
        ''' means no timestamp was sent.
        ''' </summary>
        Private fechaHoraFieldSpecified As Boolean
        
        Private servidorField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHora() As Date
            Get
                Return Me.fechaHoraField
            End Get
            Set
                Me.fechaHoraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer pairs it with fechaHora
        ''' purely by the Specified name suffix, so renaming either property breaks that pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaHoraSpecified() As Boolean
            Get
                Return Me.fechaHoraFieldSpecified
            End Get
            Set
                Me.fechaHoraFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servidor() As String
            Get
                Return Me.servidorField
            End Get
            Set
                Me.servidorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class personaReturn
        
        Private metadataField As metadata
        
        Private personaField As persona
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property metadata() As metadata
            Get
                Return Me.metadataField
            End Get
            Set
                Me.metadataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property persona() As persona
            Get
                Return Me.personaField
            End Get
            Set
                Me.personaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array of the finished invocation; slot 0 holds the deserialized reply and is only
        ''' meaningful when the call neither failed nor was cancelled.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these, passing along the pieces of the
        ''' InvokeCompletedEventArgs it received.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As dummyReturn
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed; handlers that want no
                ' exception must check Error and Cancelled before touching Result.
                Me.RaiseExceptionIfNecessary
                ' A different object in slot 0 makes this cast throw InvalidCastException.
                Return CType(Me.results(0),dummyReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getPersonaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As personaReturn
            Get
                ' Same guard as the dummy variant: a failed or cancelled getPersona call throws
                ' here instead of returning a half-filled personaReturn.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),personaReturn)
            End Get
        End Property
    End Class
    
End Namespace
