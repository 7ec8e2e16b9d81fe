' Holds the header values of a LiquidacionDetalle as an XML data contract: a cae number, document
' type and number, several dates, puntoVenta, the comprador fields and a list of CondicionVenta
' entries. Numeric and date values carry Specified flags, which decide whether XmlSerializer
' writes them and report whether they were present on reading. Strings and the array are left out
' simply by being Nothing. Every date element is typed as xs:date, so only the calendar day is
' carried. LiquidacionDetalle reaches this header through its encabezado property.
Namespace lumAFIP
<System.Serializable(), _
 System.Xml.Serialization.XmlType([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.81.0"), _
 System.ComponentModel.DesignerCategory("code")> _
Public Class EncabezadoLiquidacion

    ''' <summary>
    ''' cae is held as a 64-bit Long rather than a string, so leading zeros cannot be kept. It is
    ''' written only when caeSpecified is True.
    ''' </summary>
    Private caeField As Long
    Private caeFieldSpecified As Boolean
    ''' <summary>
    ''' tipoComprobante, periodo, puntoVenta and the comprador text fields are strings with no flag.
    ''' Nothing omits the element, and no format is checked here, so each value passes through as
    ''' given.
    ''' </summary>
    Private tipoComprobanteField As String
    ''' <summary>
    ''' nroComprobante is an Integer, so it cannot hold values above 2147483647. Read it together
    ''' with nroComprobanteSpecified.
    ''' </summary>
    Private nroComprobanteField As Integer
    Private nroComprobanteFieldSpecified As Boolean
    ''' <summary>
    ''' Date fields default to Date.MinValue with their flags False. A missing date therefore reads
    ''' back as MinValue, not as Nothing.
    ''' </summary>
    Private fechaComprobanteField As Date
    Private fechaComprobanteFieldSpecified As Boolean
    Private periodoField As String
    Private fechaVencimientoField As Date
    Private fechaVencimientoFieldSpecified As Boolean
    Private fechaField As Date
    Private fechaFieldSpecified As Boolean
    ''' <summary>
    ''' puntoVenta is a string while nroComprobante is an Integer. Zero padding in puntoVenta
    ''' survives a round trip, but padding in the number does not.
    ''' </summary>
    Private puntoVentaField As String
    Private iibbAdquirenteField As String
    Private cuitCompradorField As String
    Private razonSocialCompradorField As String
    Private domicilioCompradorField As String
    Private domicilioSedeField As String
    Private inscripcionRegistroPublicoField As String
    Private situacionIVACompradorField As String
    Private inicioActividadesCompradorField As Date
    Private inicioActividadesCompradorFieldSpecified As Boolean
    Private condicionVentaField() As CondicionVenta
    Private datosAdicionalesField As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Element names come straight from the property names in lower camel case and are written
    ''' unqualified. Renaming a property changes the XML the service sees.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cae() As Long
        Get
            Return Me.caeField
        End Get
        Set(ByVal value As Long)
            Me.caeField = value
        End Set
    End Property

    ''' <summary>
    ''' On reading, caeSpecified becomes True only when a cae element was present. A cae of 0 with
    ''' this flag False means none was received.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property caeSpecified() As Boolean
        Get
            Return Me.caeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.caeFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tipoComprobante() As String
        Get
            Return Me.tipoComprobanteField
        End Get
        Set(ByVal value As String)
            Me.tipoComprobanteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property nroComprobante() As Integer
        Get
            Return Me.nroComprobanteField
        End Get
        Set(ByVal value As Integer)
            Me.nroComprobanteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property nroComprobanteSpecified() As Boolean
        Get
            Return Me.nroComprobanteFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.nroComprobanteFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' DataType date makes XmlSerializer write only the day part. Any time of day stored in
    ''' fechaComprobante is dropped when serializing and comes back as midnight.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> _
    Public Property fechaComprobante() As Date
        Get
            Return Me.fechaComprobanteField
        End Get
        Set(ByVal value As Date)
            Me.fechaComprobanteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property fechaComprobanteSpecified() As Boolean
        Get
            Return Me.fechaComprobanteFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fechaComprobanteFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property periodo() As String
        Get
            Return Me.periodoField
        End Get
        Set(ByVal value As String)
            Me.periodoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> _
    Public Property fechaVencimiento() As Date
        Get
            Return Me.fechaVencimientoField
        End Get
        Set(ByVal value As Date)
            Me.fechaVencimientoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property fechaVencimientoSpecified() As Boolean
        Get
            Return Me.fechaVencimientoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fechaVencimientoFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' fecha is a third date, separate from fechaComprobante and fechaVencimiento. Each has its own
    ''' flag, and setting one flag does not affect the others.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> _
    Public Property fecha() As Date
        Get
            Return Me.fechaField
        End Get
        Set(ByVal value As Date)
            Me.fechaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property fechaSpecified() As Boolean
        Get
            Return Me.fechaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fechaFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property puntoVenta() As String
        Get
            Return Me.puntoVentaField
        End Get
        Set(ByVal value As String)
            Me.puntoVentaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property iibbAdquirente() As String
        Get
            Return Me.iibbAdquirenteField
        End Get
        Set(ByVal value As String)
            Me.iibbAdquirenteField = value
        End Set
    End Property

    ''' <summary>
    ''' cuitComprador is a string, so the code does not check its digits or length. The value is
    ''' sent exactly as stored.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cuitComprador() As String
        Get
            Return Me.cuitCompradorField
        End Get
        Set(ByVal value As String)
            Me.cuitCompradorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property razonSocialComprador() As String
        Get
            Return Me.razonSocialCompradorField
        End Get
        Set(ByVal value As String)
            Me.razonSocialCompradorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property domicilioComprador() As String
        Get
            Return Me.domicilioCompradorField
        End Get
        Set(ByVal value As String)
            Me.domicilioCompradorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property domicilioSede() As String
        Get
            Return Me.domicilioSedeField
        End Get
        Set(ByVal value As String)
            Me.domicilioSedeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property inscripcionRegistroPublico() As String
        Get
            Return Me.inscripcionRegistroPublicoField
        End Get
        Set(ByVal value As String)
            Me.inscripcionRegistroPublicoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property situacionIVAComprador() As String
        Get
            Return Me.situacionIVACompradorField
        End Get
        Set(ByVal value As String)
            Me.situacionIVACompradorField = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other dates, it is written as an xs:date and only when
    ''' inicioActividadesCompradorSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> _
    Public Property inicioActividadesComprador() As Date
        Get
            Return Me.inicioActividadesCompradorField
        End Get
        Set(ByVal value As Date)
            Me.inicioActividadesCompradorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property inicioActividadesCompradorSpecified() As Boolean
        Get
            Return Me.inicioActividadesCompradorFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.inicioActividadesCompradorFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Naming the element in XmlElement makes the array serialize as repeated condicionVenta
    ''' elements with no wrapper element. A Nothing or empty array writes none. For example, two
    ''' entries produce two sibling condicionVenta elements in array order.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("condicionVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property condicionVenta() As CondicionVenta()
        Get
            Return Me.condicionVentaField
        End Get
        Set(ByVal value As CondicionVenta())
            Me.condicionVentaField = value
        End Set
    End Property

    ''' <summary>
    ''' datosAdicionales is free text with no flag. Nothing leaves it out, and no length limit is
    ''' applied here.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property datosAdicionales() As String
        Get
            Return Me.datosAdicionalesField
        End Get
        Set(ByVal value As String)
            Me.datosAdicionalesField = value
        End Set
    End Property
End Class
End Namespace
