' Gathers the parts of one detail record into a single XML data contract: encabezado, ajuste,
' tambero and tambo data, the liter and solids balance, two market-concept blocks,
' bonificacionPenalizacion and otroImpuesto lists, two summaries, remito strings and a PDF. It
' holds only references, and each part is serialized by its own type. Any part left Nothing is
' omitted from the XML. Reading a response fills whichever parts are present and leaves the rest
' Nothing, so each part must be checked before use.
Namespace lumAFIP
<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.81.0"), _
 System.ComponentModel.DesignerCategory("code"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.Xml.Serialization.XmlType([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")> _
Public Class LiquidacionDetalle

    ''' <summary>
    ''' No member here has a Specified flag, so leaving a section Nothing is the only way to omit
    ''' it.
    ''' </summary>
    Private encabezadoField As EncabezadoLiquidacion
    Private ajusteField As LiquidacionAjustadaSolicitud
    Private tamberoField As TamberoDetalle
    Private tamboField As Tambo
    Private balanceLitrosPorcentajesSolidosField As BalanceLitrosPorcentajesSolidosConsulta
    ''' <summary>
    ''' Both market blocks use ConceptosBasicosMercadoConsulta and differ only by element name.
    ''' Swapping the two properties would swap the data the service receives or the caller reads.
    ''' </summary>
    Private conceptoBasicoMercadoInternoField As ConceptosBasicosMercadoConsulta
    Private conceptoBasicoMercadoExternoField As ConceptosBasicosMercadoConsulta
    ''' <summary>
    ''' The list fields are arrays that stay Nothing until they are assigned or read.
    ''' </summary>
    Private bonificacionPenalizacionField() As BonificacionPenalizacionConsulta
    Private otroImpuestoField() As OtroImpuestoConsulta
    Private resumenKgRemitidosField As ResumenKgRemitidos
    Private resumenTotalesField As ResumenTotalesLiquidacion
    ''' <summary>
    ''' remito is an array of plain strings, one XML element per entry.
    ''' </summary>
    Private remitoField() As String
    Private pdfField() As Byte

    Public Sub New()
    End Sub

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property encabezado() As EncabezadoLiquidacion
        Get
            Return Me.encabezadoField
        End Get
        Set(ByVal value As EncabezadoLiquidacion)
            Me.encabezadoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property ajuste() As LiquidacionAjustadaSolicitud
        Get
            Return Me.ajusteField
        End Get
        Set(ByVal value As LiquidacionAjustadaSolicitud)
            Me.ajusteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tambero() As TamberoDetalle
        Get
            Return Me.tamberoField
        End Get
        Set(ByVal value As TamberoDetalle)
            Me.tamberoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tambo() As Tambo
        Get
            Return Me.tamboField
        End Get
        Set(ByVal value As Tambo)
            Me.tamboField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property balanceLitrosPorcentajesSolidos() As BalanceLitrosPorcentajesSolidosConsulta
        Get
            Return Me.balanceLitrosPorcentajesSolidosField
        End Get
        Set(ByVal value As BalanceLitrosPorcentajesSolidosConsulta)
            Me.balanceLitrosPorcentajesSolidosField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property conceptoBasicoMercadoInterno() As ConceptosBasicosMercadoConsulta
        Get
            Return Me.conceptoBasicoMercadoInternoField
        End Get
        Set(ByVal value As ConceptosBasicosMercadoConsulta)
            Me.conceptoBasicoMercadoInternoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property conceptoBasicoMercadoExterno() As ConceptosBasicosMercadoConsulta
        Get
            Return Me.conceptoBasicoMercadoExternoField
        End Get
        Set(ByVal value As ConceptosBasicosMercadoConsulta)
            Me.conceptoBasicoMercadoExternoField = value
        End Set
    End Property

    ''' <summary>
    ''' Each entry becomes its own bonificacionPenalizacion element, with no wrapper, in array
    ''' order. Three entries give three sibling elements, and a Nothing or empty array gives none.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("bonificacionPenalizacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property bonificacionPenalizacion() As BonificacionPenalizacionConsulta()
        Get
            Return Me.bonificacionPenalizacionField
        End Get
        Set(ByVal value As BonificacionPenalizacionConsulta())
            Me.bonificacionPenalizacionField = value
        End Set
    End Property

    ''' <summary>
    ''' otroImpuesto uses the same flat, repeated-element pattern as bonificacionPenalizacion.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("otroImpuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property otroImpuesto() As OtroImpuestoConsulta()
        Get
            Return Me.otroImpuestoField
        End Get
        Set(ByVal value As OtroImpuestoConsulta())
            Me.otroImpuestoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property resumenKgRemitidos() As ResumenKgRemitidos
        Get
            Return Me.resumenKgRemitidosField
        End Get
        Set(ByVal value As ResumenKgRemitidos)
            Me.resumenKgRemitidosField = value
        End Set
    End Property

    ''' <summary>
    ''' The two summary sections are separate references, so either can be present without the
    ''' other.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property resumenTotales() As ResumenTotalesLiquidacion
        Get
            Return Me.resumenTotalesField
        End Get
        Set(ByVal value As ResumenTotalesLiquidacion)
            Me.resumenTotalesField = value
        End Set
    End Property

    ''' <summary>
    ''' Each string in the array becomes one remito element holding its text. For example, two
    ''' strings give two remito elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("remito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property remito() As String()
        Get
            Return Me.remitoField
        End Get
        Set(ByVal value As String())
            Me.remitoField = value
        End Set
    End Property

    ''' <summary>
    ''' With base64Binary, XmlSerializer carries the bytes as Base64 text, which is about a third
    ''' larger than the raw data; for example, 300 bytes become 400 characters. On reading, the text
    ''' is decoded back into a byte array, and a missing element leaves pdf Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")> _
    Public Property pdf() As Byte()
        Get
            Return Me.pdfField
        End Get
        Set(ByVal value As Byte())
            Me.pdfField = value
        End Set
    End Property
End Class
End Namespace
