' Carries two parallel groups of values, one suffixed GB and one PR, as an XML data contract. Each
' group holds kilograms, price per kilogram and amount. Every Double value has its own Specified
' flag, which decides whether XmlSerializer writes it and reports whether it was present when
' read. No arithmetic links the three values of a group, so an amount is whatever the sender put
' in. LiquidacionDetalle uses this type twice, for conceptoBasicoMercadoInterno and for
' conceptoBasicoMercadoExterno.
Namespace lumAFIP
<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.81.0"), _
 System.Xml.Serialization.XmlType([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/"), _
 System.ComponentModel.DesignerCategory("code"), _
 System.Diagnostics.DebuggerStepThrough()> _
Public Class ConceptosBasicosMercadoConsulta

    ''' <summary>
    ''' All six values are Double and default to 0 with their flags False, so a new instance writes
    ''' no elements until flags are set.
    ''' </summary>
    Private kgProduccionGBField As Double
    Private kgProduccionGBFieldSpecified As Boolean
    Private precioPorKgProduccionGBField As Double
    Private precioPorKgProduccionGBFieldSpecified As Boolean
    ''' <summary>
    ''' importeProduccionGB is stored separately from kgProduccionGB and precioPorKgProduccionGB.
    ''' For example, 100 kilograms at 2.5 do not yield 250 here unless the caller stores 250.
    ''' </summary>
    Private importeProduccionGBField As Double
    Private importeProduccionGBFieldSpecified As Boolean
    ''' <summary>
    ''' The PR fields repeat the GB layout one for one, in the same order: kilograms, price, amount.
    ''' </summary>
    Private kgProduccionPRField As Double
    Private kgProduccionPRFieldSpecified As Boolean
    Private precioPorKgProduccionPRField As Double
    Private precioPorKgProduccionPRFieldSpecified As Boolean
    Private importeProduccionPRField As Double
    Private importeProduccionPRFieldSpecified As Boolean

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The element name comes from the property name and is written without a namespace. The
    ''' property names must therefore match the service's element names exactly, including case.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property kgProduccionGB() As Double
        Get
            Return Me.kgProduccionGBField
        End Get
        Set(ByVal value As Double)
            Me.kgProduccionGBField = value
        End Set
    End Property

    ''' <summary>
    ''' Setting kgProduccionGB alone does not send it. This flag must also be True, or the
    ''' serializer skips the element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property kgProduccionGBSpecified() As Boolean
        Get
            Return Me.kgProduccionGBFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.kgProduccionGBFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property precioPorKgProduccionGB() As Double
        Get
            Return Me.precioPorKgProduccionGBField
        End Get
        Set(ByVal value As Double)
            Me.precioPorKgProduccionGBField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property precioPorKgProduccionGBSpecified() As Boolean
        Get
            Return Me.precioPorKgProduccionGBFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.precioPorKgProduccionGBFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property importeProduccionGB() As Double
        Get
            Return Me.importeProduccionGBField
        End Get
        Set(ByVal value As Double)
            Me.importeProduccionGBField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property importeProduccionGBSpecified() As Boolean
        Get
            Return Me.importeProduccionGBFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.importeProduccionGBFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property kgProduccionPR() As Double
        Get
            Return Me.kgProduccionPRField
        End Get
        Set(ByVal value As Double)
            Me.kgProduccionPRField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property kgProduccionPRSpecified() As Boolean
        Get
            Return Me.kgProduccionPRFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.kgProduccionPRFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property precioPorKgProduccionPR() As Double
        Get
            Return Me.precioPorKgProduccionPRField
        End Get
        Set(ByVal value As Double)
            Me.precioPorKgProduccionPRField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property precioPorKgProduccionPRSpecified() As Boolean
        Get
            Return Me.precioPorKgProduccionPRFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.precioPorKgProduccionPRFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other values in the group, this is read as 0 with its flag False when the response
    ''' omits it.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property importeProduccionPR() As Double
        Get
            Return Me.importeProduccionPRField
        End Get
        Set(ByVal value As Double)
            Me.importeProduccionPRField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property importeProduccionPRSpecified() As Boolean
        Get
            Return Me.importeProduccionPRFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.importeProduccionPRFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
