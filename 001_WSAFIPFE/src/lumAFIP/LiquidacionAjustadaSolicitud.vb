' Describes an adjustment request as an XML data contract: a tipoAjuste value, a formularioPapel
' section and the cae to adjust. Only caeAAjustar has a Specified flag that controls whether it is
' written. LiquidacionDetalle exposes this object through its ajuste property.
Namespace lumAFIP
<System.Serializable(), _
 System.Xml.Serialization.XmlType([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.81.0"), _
 System.ComponentModel.DesignerCategory("code")> _
Public Class LiquidacionAjustadaSolicitud

    Private tipoAjusteField As TipoAjuste
    Private formularioPapelField As LiquidacionAjustePapelSolicitud
    Private caeAAjustarField As Long
    Private caeAAjustarFieldSpecified As Boolean

    Public Sub New()
    End Sub

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tipoAjuste() As TipoAjuste
        Get
            Return Me.tipoAjusteField
        End Get
        Set(ByVal value As TipoAjuste)
            Me.tipoAjusteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property formularioPapel() As LiquidacionAjustePapelSolicitud
        Get
            Return Me.formularioPapelField
        End Get
        Set(ByVal value As LiquidacionAjustePapelSolicitud)
            Me.formularioPapelField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Long, like cae in EncabezadoLiquidacion.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property caeAAjustar() As Long
        Get
            Return Me.caeAAjustarField
        End Get
        Set(ByVal value As Long)
            Me.caeAAjustarField = value
        End Set
    End Property

    ''' <summary>
    ''' Leaving this False sends no caeAAjustar element even when caeAAjustar holds a number. For
    ''' example, 12345 is ignored on writing until this flag is set to True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property caeAAjustarSpecified() As Boolean
        Get
            Return Me.caeAAjustarFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.caeAAjustarFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
