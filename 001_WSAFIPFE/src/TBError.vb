' Holds an error record of three strings (type, code and message) that XmlSerializer maps to child
' elements without a namespace prefix, under a root element with no namespace; each public
' property simply reads or writes its own private backing field.
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategory("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class TBError
    
    ''' <summary>
    ''' These fields start as Nothing, and XmlSerializer leaves out a Nothing string element when
    ''' writing, because these elements are not marked nillable.
    ''' </summary>
    Private tipoErrorField As String
    
    Private codigoErrorField As String
    
    Private mensajeErrorField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tipoError() As String
        Get
            Return Me.tipoErrorField
        End Get
        Set
            ' Values are stored exactly as given, with no trimming or checks, so an empty string
            ' or Nothing passes straight through.
            Me.tipoErrorField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property codigoError() As String
        Get
            Return Me.codigoErrorField
        End Get
        Set
            Me.codigoErrorField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property mensajeError() As String
        Get
            Return Me.mensajeErrorField
        End Get
        Set
            Me.mensajeErrorField = value
        End Set
    End Property
End Class
