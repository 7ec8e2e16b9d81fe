' Describes one bonificación or penalización entry as an XML data contract: four text values plus
' a percentage and an amount. The strings need no companion flag because a Nothing string is
' simply left out when writing. The two numeric values rely on their Specified properties to be
' left out. LiquidacionDetalle holds a list of these entries.
Namespace lumAFIP
<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.81.0"), _
 System.ComponentModel.DesignerCategory("code"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.Xml.Serialization.XmlType([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")> _
Public Class BonificacionPenalizacionConsulta

    ''' <summary>
    ''' The text fields stay Nothing until they are set or read. A Nothing value produces no
    ''' element, whereas an empty string still produces an empty element.
    ''' </summary>
    Private codigoField As String
    Private descripcionField As String
    Private detalleField As String
    Private resultadoField As String
    ''' <summary>
    ''' porcentaje is Single and importe is Double, so the amount keeps far more precision than the
    ''' percentage. Each has its own flag and is written only when that flag is True.
    ''' </summary>
    Private porcentajeField As Single
    Private porcentajeFieldSpecified As Boolean
    Private importeField As Double
    Private importeFieldSpecified As Boolean

    Public Sub New()
    End Sub

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property codigo() As String
        Get
            Return Me.codigoField
        End Get
        Set(ByVal value As String)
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

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property detalle() As String
        Get
            Return Me.detalleField
        End Get
        Set(ByVal value As String)
            Me.detalleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property resultado() As String
        Get
            Return Me.resultadoField
        End Get
        Set(ByVal value As String)
            Me.resultadoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property porcentaje() As Single
        Get
            Return Me.porcentajeField
        End Get
        Set(ByVal value As Single)
            Me.porcentajeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property porcentajeSpecified() As Boolean
        Get
            Return Me.porcentajeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.porcentajeFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property importe() As Double
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Double)
            Me.importeField = value
        End Set
    End Property

    ''' <summary>
    ''' When a response has no importe element, importe stays 0 and this flag stays False. That is
    ''' how a zero amount is told apart from an absent one.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property importeSpecified() As Boolean
        Get
            Return Me.importeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.importeFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
