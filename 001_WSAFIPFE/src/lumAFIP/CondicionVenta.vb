' Pairs a numeric code with its description as an XML data contract; EncabezadoLiquidacion holds a
' list of these pairs.
Namespace lumAFIP
<System.Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.81.0"), _
 System.Xml.Serialization.XmlType([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/"), _
 System.ComponentModel.DesignerCategory("code")> _
Public Class CondicionVenta

    ''' <summary>
    ''' codigo is a Short with no Specified flag, so it is always written, as 0 if it was never set.
    ''' descripcion, by contrast, is omitted whenever it is Nothing.
    ''' </summary>
    Private codigoField As Short
    Private descripcionField As String

    Public Sub New()
    End Sub

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property codigo() As Short
        Get
            Return Me.codigoField
        End Get
        Set(ByVal value As Short)
            Me.codigoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property descripcion() As String
        Get
            Return Me.descripcionField
        End Get
        Set(ByVal value As String)
            Me.descripcionField = value
        End Set
    End Property
End Class
End Namespace
