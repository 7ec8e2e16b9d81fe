' Holds a set of liter, kilogram and percentage figures as an XML data contract, with each value
' followed by a Boolean companion that tells XmlSerializer whether its element is present. Reading
' a response fills a value and sets its companion to True when the element appears. Writing emits
' only the values whose companion is True. Nothing here computes or checks the figures, so any
' relation between liters, kilograms and percentages rests with whoever fills or reads the object.
' LiquidacionDetalle reaches an instance through its balanceLitrosPorcentajesSolidos property.
Namespace lumAFIP
<System.Serializable(), _
 System.Xml.Serialization.XmlType([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.81.0"), _
 System.ComponentModel.DesignerCategory("code")> _
Public Class BalanceLitrosPorcentajesSolidosConsulta

    ''' <summary>
    ''' Each value field is paired with a Specified flag right after it. Both start as 0 and False,
    ''' so a fresh instance serializes with none of these elements.
    ''' </summary>
    Private litrosRemitidosField As Long
    ''' <summary>
    ''' The flag fields back the XmlIgnore'd Specified properties. They are never written to XML
    ''' themselves; the serializer only consults them to decide whether the paired element is
    ''' emitted.
    ''' </summary>
    Private litrosRemitidosFieldSpecified As Boolean
    Private litrosDecomisadosField As Long
    Private litrosDecomisadosFieldSpecified As Boolean
    Private litrosNetosLiquidadosField As Long
    Private litrosNetosLiquidadosFieldSpecified As Boolean
    ''' <summary>
    ''' The kilogram fields are Double, the liter fields Long and the percentage fields Single. A
    ''' liter count therefore cannot carry decimals, while kilograms keep full double precision.
    ''' </summary>
    Private kgGrasaField As Double
    Private kgGrasaFieldSpecified As Boolean
    Private kgProteinaField As Double
    Private kgProteinaFieldSpecified As Boolean
    Private kgSolidosUtilesField As Double
    Private kgSolidosUtilesFieldSpecified As Boolean
    ''' <summary>
    ''' Single keeps about seven significant digits, so a percentage like 3.4567891 comes back as
    ''' roughly 3.456789 after a round trip.
    ''' </summary>
    Private porcentajeGrasaField As Single
    Private porcentajeGrasaFieldSpecified As Boolean
    Private porcentajeProteinaField As Single
    Private porcentajeProteinaFieldSpecified As Boolean
    Private porcentajeSolidosUtilesField As Single
    Private porcentajeSolidosUtilesFieldSpecified As Boolean
    Private porcentajeKgSolidosUtilesMIField As Single
    Private porcentajeKgSolidosUtilesMIFieldSpecified As Boolean
    Private porcentajeKgSolidosUtilesMEField As Single
    Private porcentajeKgSolidosUtilesMEFieldSpecified As Boolean

    ''' <summary>
    ''' XmlSerializer needs this empty public parameterless constructor to create the object before
    ''' it fills the properties during deserialization.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' With the unqualified form the child element is written without a namespace and under the
    ''' same name as the property. Renaming the property would change the element name and stop it
    ''' matching the service's XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property litrosRemitidos() As Long
        Get
            Return Me.litrosRemitidosField
        End Get
        Set(ByVal value As Long)
            Me.litrosRemitidosField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of the XML, and XmlSerializer finds it through the name pattern
    ''' property plus Specified. For example, setting litrosRemitidos to 1500 but leaving this False
    ''' writes no litrosRemitidos element at all. On reading, a document that contains the element
    ''' sets the flag to True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property litrosRemitidosSpecified() As Boolean
        Get
            Return Me.litrosRemitidosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.litrosRemitidosFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' When the element is absent on reading, the value stays 0 and the flag stays False. Check
    ''' litrosDecomisadosSpecified before treating 0 as a real reading.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property litrosDecomisados() As Long
        Get
            Return Me.litrosDecomisadosField
        End Get
        Set(ByVal value As Long)
            Me.litrosDecomisadosField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property litrosDecomisadosSpecified() As Boolean
        Get
            Return Me.litrosDecomisadosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.litrosDecomisadosFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property litrosNetosLiquidados() As Long
        Get
            Return Me.litrosNetosLiquidadosField
        End Get
        Set(ByVal value As Long)
            Me.litrosNetosLiquidadosField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property litrosNetosLiquidadosSpecified() As Boolean
        Get
            Return Me.litrosNetosLiquidadosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.litrosNetosLiquidadosFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property kgGrasa() As Double
        Get
            Return Me.kgGrasaField
        End Get
        Set(ByVal value As Double)
            Me.kgGrasaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property kgGrasaSpecified() As Boolean
        Get
            Return Me.kgGrasaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.kgGrasaFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property kgProteina() As Double
        Get
            Return Me.kgProteinaField
        End Get
        Set(ByVal value As Double)
            Me.kgProteinaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property kgProteinaSpecified() As Boolean
        Get
            Return Me.kgProteinaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.kgProteinaFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property kgSolidosUtiles() As Double
        Get
            Return Me.kgSolidosUtilesField
        End Get
        Set(ByVal value As Double)
            Me.kgSolidosUtilesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property kgSolidosUtilesSpecified() As Boolean
        Get
            Return Me.kgSolidosUtilesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.kgSolidosUtilesFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Percentages use the same flag rule as the liter and kilogram values. A percentage of 0 with
    ''' porcentajeGrasaSpecified True is written; with the flag False it is left out.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property porcentajeGrasa() As Single
        Get
            Return Me.porcentajeGrasaField
        End Get
        Set(ByVal value As Single)
            Me.porcentajeGrasaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property porcentajeGrasaSpecified() As Boolean
        Get
            Return Me.porcentajeGrasaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.porcentajeGrasaFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property porcentajeProteina() As Single
        Get
            Return Me.porcentajeProteinaField
        End Get
        Set(ByVal value As Single)
            Me.porcentajeProteinaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property porcentajeProteinaSpecified() As Boolean
        Get
            Return Me.porcentajeProteinaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.porcentajeProteinaFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property porcentajeSolidosUtiles() As Single
        Get
            Return Me.porcentajeSolidosUtilesField
        End Get
        Set(ByVal value As Single)
            Me.porcentajeSolidosUtilesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property porcentajeSolidosUtilesSpecified() As Boolean
        Get
            Return Me.porcentajeSolidosUtilesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.porcentajeSolidosUtilesFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The MI and ME percentages are independent properties with their own flags. The code does not
    ''' require them to add up to any total.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property porcentajeKgSolidosUtilesMI() As Single
        Get
            Return Me.porcentajeKgSolidosUtilesMIField
        End Get
        Set(ByVal value As Single)
            Me.porcentajeKgSolidosUtilesMIField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property porcentajeKgSolidosUtilesMISpecified() As Boolean
        Get
            Return Me.porcentajeKgSolidosUtilesMIFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.porcentajeKgSolidosUtilesMIFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property porcentajeKgSolidosUtilesME() As Single
        Get
            Return Me.porcentajeKgSolidosUtilesMEField
        End Get
        Set(ByVal value As Single)
            Me.porcentajeKgSolidosUtilesMEField = value
        End Set
    End Property

    ''' <summary>
    ''' Any value added to this type needs both a property and a Specified companion named the same
    ''' way. Without the companion, a value-type property is always serialized, even when it was
    ''' never set.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property porcentajeKgSolidosUtilesMESpecified() As Boolean
        Get
            Return Me.porcentajeKgSolidosUtilesMEFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.porcentajeKgSolidosUtilesMEFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
