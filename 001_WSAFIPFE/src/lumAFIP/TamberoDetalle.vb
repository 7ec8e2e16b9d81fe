Namespace lumAFIP
''' <summary>
''' Producer details for a settlement. Every member is a string, so there are no Specified flags.
''' </summary>
<System.Serializable(), _
 System.ComponentModel.DesignerCategory("code"), _
 System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.81.0"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.Xml.Serialization.XmlType([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")> _
Public Class TamberoDetalle

    ''' <summary>
    ''' A Nothing value leaves its element out, and an absent element reads back as Nothing. An
    ''' empty string still writes an empty element.
    ''' </summary>
    Private razonSocialField As String
    ''' <summary>
    ''' These backing fields start as Nothing, and the properties below read and write them directly
    ''' with no checks, so they are the class's only state.
    ''' </summary>
    Private domicilioFiscalField As String
    Private localidadField As String
    Private codPostalField As String
    Private provinciaField As String
    Private situacionIVAField As String
    Private cuitField As String
    Private iibbField As String

    ''' <summary>
    ''' The serializer needs a public parameterless constructor to rebuild this object from a
    ''' response. If a constructor with parameters is ever added, this one must be kept.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' No ElementName is given, so the element takes the property's name, razonSocial. Renaming the
    ''' property changes the XML the service receives. Unqualified writes the element with no
    ''' namespace, even though the type itself carries the wslum namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property razonSocial() As String
        Get
            Return Me.razonSocialField
        End Get
        Set(ByVal value As String)
            ' The value is stored exactly as given, with no trimming, so leading or trailing
            ' spaces reach the request.
            Me.razonSocialField = value
        End Set
    End Property

    ''' <summary>
    ''' Like every property here, the element is named after the property, domicilioFiscal, and
    ''' written unqualified.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property domicilioFiscal() As String
        Get
            Return Me.domicilioFiscalField
        End Get
        Set(ByVal value As String)
            Me.domicilioFiscalField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property localidad() As String
        Get
            Return Me.localidadField
        End Get
        Set(ByVal value As String)
            Me.localidadField = value
        End Set
    End Property

    ''' <summary>
    ''' Because codPostal is a string, a postal code such as 0123 keeps its leading zero on the
    ''' wire, which a numeric type would drop.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property codPostal() As String
        Get
            Return Me.codPostalField
        End Get
        Set(ByVal value As String)
            Me.codPostalField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property provincia() As String
        Get
            Return Me.provinciaField
        End Get
        Set(ByVal value As String)
            Me.provinciaField = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any text, so only the service can reject a value it does not recognize.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property situacionIVA() As String
        Get
            Return Me.situacionIVAField
        End Get
        Set(ByVal value As String)
            Me.situacionIVAField = value
        End Set
    End Property

    ''' <summary>
    ''' cuit and iibb are text and are not validated or reformatted here; they are sent exactly as
    ''' set.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cuit() As String
        Get
            Return Me.cuitField
        End Get
        Set(ByVal value As String)
            Me.cuitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElement(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property iibb() As String
        Get
            Return Me.iibbField
        End Get
        Set(ByVal value As String)
            ' To leave iibb out of the request, assign Nothing rather than an empty string.
            Me.iibbField = value
        End Set
    End Property
End Class
End Namespace
