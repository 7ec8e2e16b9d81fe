' Holds the XML data classes that XmlSerializer converts to and from the messages of a CTG web
' service, all mapped to one XML namespace with their child elements written unqualified. Each
' class named with RequestType pairs an auth element with the data for one operation. Each class
' named with ReturnType carries the result data plus an arrayErrores list of error strings.
' Several nested types are reused: consultarCTGDatosType appears in both a request and a reply,
' and datosDesviarCTGType in two requests, so changing one alters every message that uses it.
' Element names come from the property names, because no ElementName is given except for array
' items.
Namespace g1AFIPTest

    ''' <summary>
    ''' Reply of the establishments query: Long establishment numbers plus error strings, with no
    ''' separate status flag. A list of errors is therefore what tells a failed call apart from one
    ''' that found nothing. DebuggerStepThrough makes the debugger step over these get and set
    ''' bodies instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarEstablecimientosReturnType

        ''' <summary>
        ''' The getter returns this field and the setter stores the caller's array, so caller and
        ''' object share one array instance, and edits to its elements show through the property.
        ''' </summary>
        Private arrayEstablecimientosField() As Long

        Private arrayErroresField() As String

        ''' <summary>
        ''' Written as an arrayEstablecimientos wrapper element that holds one establecimiento
        ''' element per value. On reading, a missing wrapper leaves the property Nothing, while an
        ''' empty wrapper yields a zero-length array, so check for Nothing before reading Length.
        ''' Renaming the property renames the wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("establecimiento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayEstablecimientos() As Long()
            Get
                Return Me.arrayEstablecimientosField
            End Get
            Set
                Me.arrayEstablecimientosField = value
            End Set
        End Property

        ''' <summary>
        ''' Each message is an error item inside an arrayErrores wrapper. IsNullable False on the
        ''' item means a Nothing entry in the array is not written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for the establishments query; it carries nothing but the auth element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarEstablecimientosRequestType

        ''' <summary>
        ''' A reference that is Nothing is simply left out of the XML, because the element attribute
        ''' does not set IsNullable. An unset auth therefore produces a request with no auth element
        ''' at all.
        ''' </summary>
        Private authField As authType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply of the constancia query: one archivo string and the same arrayErrores list used by the
    ''' other replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarConstanciaCTGPDFReturnType

        ''' <summary>
        ''' XmlSerializer stores the element text here unchanged and does no decoding on a String
        ''' property, so any conversion of archivo into file content happens outside this class. If
        ''' the reply has no archivo element, the field stays Nothing.
        ''' </summary>
        Private archivoField As String

        Private arrayErroresField() As String

        ''' <summary>
        ''' Read and written as a single archivo element with no namespace prefix, because Form is
        ''' Unqualified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property archivo() As String
            Get
                Return Me.archivoField
            End Get
            Set
                Me.archivoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for the constancia of one CTG: the auth element plus the CTG number as a Long.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarConstanciaCTGPDFRequestType

        Private authField As authType

        ''' <summary>
        ''' A Long has no Nothing state and there is no ctgSpecified partner, so the ctg element is
        ''' always written. A request whose ctg was never set goes out as ctg 0 rather than leaving
        ''' the element out.
        ''' </summary>
        Private ctgField As Long

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of the active-CTG list. Every field is a String, including ctg, pesoNeto and both
    ''' dates, unlike the Long ctg used by the request classes. Comparing an entry with a Long
    ''' number needs an explicit parse of its text. For example, the text 1234 must go through
    ''' Long.Parse before it can be matched against ctg 1234 of a request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class detalleConsultaCTGActivoType

        ''' <summary>
        ''' Holds the raw ctg element text, or Nothing when the element is absent from the reply.
        ''' </summary>
        Private ctgField As String

        Private cartaPorteField As String

        Private patenteField As String

        ''' <summary>
        ''' Because this is a String, the serializer accepts any text here and never rejects a reply
        ''' over it. Any numeric check has to happen where the value is used.
        ''' </summary>
        Private pesoNetoField As String

        ''' <summary>
        ''' Dates are kept as the text the server sent. No date parsing or time-zone handling
        ''' happens in this class.
        ''' </summary>
        Private fechaEmisionField As String

        Private fechaVencimientoField As String

        ''' <summary>
        ''' The element names usuarioSolicitante and usuarioReal come straight from the property
        ''' names, so renaming either property breaks the mapping of those elements.
        ''' </summary>
        Private usuarioSolicitanteField As String

        Private usuarioRealField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ctg() As String
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cartaPorte() As String
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property patente() As String
            Get
                Return Me.patenteField
            End Get
            Set
                Me.patenteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property pesoNeto() As String
            Get
                Return Me.pesoNetoField
            End Get
            Set
                Me.pesoNetoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property fechaEmision() As String
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property fechaVencimiento() As String
            Get
                Return Me.fechaVencimientoField
            End Get
            Set
                Me.fechaVencimientoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property usuarioSolicitante() As String
            Get
                Return Me.usuarioSolicitanteField
            End Get
            Set
                Me.usuarioSolicitanteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property usuarioReal() As String
            Get
                Return Me.usuarioRealField
            End Get
            Set
                Me.usuarioRealField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply of the active-CTG lookup by patente: an array of detalleConsultaCTGActivoType entries
    ''' plus the error list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarCTGActivosPorPatenteReturnType

        ''' <summary>
        ''' Stays Nothing when the reply carries no arrayConsultarCTGActivosPorPatenteResponse
        ''' wrapper. It holds a zero-length array when the wrapper is present but empty.
        ''' </summary>
        Private arrayConsultarCTGActivosPorPatenteResponseField() As detalleConsultaCTGActivoType

        Private arrayErroresField() As String

        ''' <summary>
        ''' Each array entry is written and read as a detalleConsultaCTGActivo element inside the
        ''' wrapper. The item name is fixed by XmlArrayItem, so it does not follow the class name if
        ''' that class is renamed.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGActivo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayConsultarCTGActivosPorPatenteResponse() As detalleConsultaCTGActivoType()
            Get
                Return Me.arrayConsultarCTGActivosPorPatenteResponseField
            End Get
            Set
                Me.arrayConsultarCTGActivosPorPatenteResponseField = value
            End Set
        End Property

        ''' <summary>
        ''' Same error-list shape as the other replies: error items inside an arrayErrores wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for active CTGs of one patente: the auth element plus the patente string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarCTGActivosPorPatenteRequestType

        Private authField As authType

        ''' <summary>
        ''' If patente is Nothing, the patente element is omitted from the request rather than sent
        ''' empty.
        ''' </summary>
        Private patenteField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property patente() As String
            Get
                Return Me.patenteField
            End Get
            Set
                Me.patenteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of the rejected-CTG list. All six fields are Strings holding the element text as
    ''' received. A field stays Nothing when its element is absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class detalleConsultaCTGRechazadoType

        Private ctgField As String

        Private cartaPorteField As String

        ''' <summary>
        ''' The rejection date is not parsed; it is whatever text the reply contains.
        ''' </summary>
        Private fechaRechazoField As String

        Private destinoField As String

        Private destinatarioField As String

        ''' <summary>
        ''' Free text from the reply, stored unchanged.
        ''' </summary>
        Private observacionesField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ctg() As String
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cartaPorte() As String
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property fechaRechazo() As String
            Get
                Return Me.fechaRechazoField
            End Get
            Set
                Me.fechaRechazoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property destino() As String
            Get
                Return Me.destinoField
            End Get
            Set
                Me.destinoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property destinatario() As String
            Get
                Return Me.destinatarioField
            End Get
            Set
                Me.destinatarioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply of the rejected-CTG query: detalleConsultaCTGRechazadoType entries plus the error
    ''' list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarCTGRechazadosReturnType

        ''' <summary>
        ''' Filled from the arrayConsultarCTGRechazados wrapper. It is Nothing when the wrapper is
        ''' absent and a zero-length array when it has no items.
        ''' </summary>
        Private arrayConsultarCTGRechazadosField() As detalleConsultaCTGRechazadoType

        Private arrayErroresField() As String

        ''' <summary>
        ''' Items are read as detalleConsultaCTGRechazado elements. An element with any other name
        ''' inside the wrapper does not become an array entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGRechazado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayConsultarCTGRechazados() As detalleConsultaCTGRechazadoType()
            Get
                Return Me.arrayConsultarCTGRechazadosField
            End Get
            Set
                Me.arrayConsultarCTGRechazadosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for the rejected-CTG query; like the establishments request, it holds only auth.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarCTGRechazadosRequestType

        Private authField As authType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of the general CTG query result: four String fields and one Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class datosConsultarCTGType

        Private fechaSolicitudField As String

        Private ctgField As String

        Private cartaPorteField As String

        ''' <summary>
        ''' The estado text is kept exactly as sent. No mapping to a fixed set of values happens in
        ''' this class.
        ''' </summary>
        Private estadoField As String

        ''' <summary>
        ''' A Boolean has no Specified partner here, so the imprimeConstancia element is always
        ''' written, and its value is False until set. When a reply omits the element, the property
        ''' also reads False. In that case a missing element cannot be told apart from an explicit
        ''' false.
        ''' </summary>
        Private imprimeConstanciaField As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property fechaSolicitud() As String
            Get
                Return Me.fechaSolicitudField
            End Get
            Set
                Me.fechaSolicitudField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ctg() As String
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cartaPorte() As String
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property imprimeConstancia() As Boolean
            Get
                Return Me.imprimeConstanciaField
            End Get
            Set
                Me.imprimeConstanciaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply of the general CTG query, with three parts: a consultarCTGDatos block, an array of
    ''' datosConsultarCTG entries, and the error list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarCTGReturnType

        ''' <summary>
        ''' Uses the same consultarCTGDatosType as the request. When the reply is read, each
        ''' Specified flag of that block becomes True only for the Long elements actually present.
        ''' Check the flag before trusting a Long value such as ctg, since an absent element leaves
        ''' it at 0.
        ''' </summary>
        Private consultarCTGDatosField As consultarCTGDatosType

        ''' <summary>
        ''' Each result is a datosConsultarCTG item inside the arrayDatosConsultarCTG wrapper. The
        ''' property is Nothing if the wrapper is missing.
        ''' </summary>
        Private arrayDatosConsultarCTGField() As datosConsultarCTGType

        Private arrayErroresField() As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property consultarCTGDatos() As consultarCTGDatosType
            Get
                Return Me.consultarCTGDatosField
            End Get
            Set
                Me.consultarCTGDatosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("datosConsultarCTG", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayDatosConsultarCTG() As datosConsultarCTGType()
            Get
                Return Me.arrayDatosConsultarCTGField
            End Get
            Set
                Me.arrayDatosConsultarCTGField = value
            End Set
        End Property

        ''' <summary>
        ''' Error list; it can be present together with the data arrays above, since the class does
        ''' not make them exclusive.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter block of the general CTG query. Each of its four Long fields has a Boolean Specified
    ''' partner, and XmlSerializer writes the Long element only when that partner is True. This lets
    ''' a zero value be told apart from "no filter". The three String filters need no partner,
    ''' because Nothing already leaves them out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarCTGDatosType

        ''' <summary>
        ''' Holds the ctg value; it is only sent when ctgFieldSpecified is True.
        ''' </summary>
        Private ctgField As Long

        ''' <summary>
        ''' Setting ctg alone does not set this flag. Both must be set for the filter to go out.
        ''' </summary>
        Private ctgFieldSpecified As Boolean

        Private cartaPorteField As Long

        Private cartaPorteFieldSpecified As Boolean

        Private patenteField As String

        Private fechaEmisionDesdeField As String

        Private fechaEmisionHastaField As String

        Private cuitSolicitanteField As Long

        Private cuitSolicitanteFieldSpecified As Boolean

        Private cuitDestinoField As Long

        Private cuitDestinoFieldSpecified As Boolean

        ''' <summary>
        ''' Worked case: ctg set to 5 with ctgSpecified still False sends no ctg element, so the
        ''' filter is silently dropped. Setting ctgSpecified True as well sends ctg 5.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer links it to ctg through
        ''' the name pattern ctg plus Specified, so renaming either property breaks that link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ctgSpecified() As Boolean
            Get
                Return Me.ctgFieldSpecified
            End Get
            Set
                Me.ctgFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only when cartaPorteSpecified is True. Otherwise the element is omitted, even if
        ''' cartaPorte holds a nonzero value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property

        ''' <summary>
        ''' Paired with cartaPorte by name. When a reply is read, it is set True if a cartaPorte
        ''' element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property cartaPorteSpecified() As Boolean
            Get
                Return Me.cartaPorteFieldSpecified
            End Get
            Set
                Me.cartaPorteFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' An optional String filter: when it is Nothing, the patente element is not written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property patente() As String
            Get
                Return Me.patenteField
            End Get
            Set
                Me.patenteField = value
            End Set
        End Property

        ''' <summary>
        ''' Both date bounds are plain strings, so their format is not checked here, and a wrong
        ''' format reaches the server unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property fechaEmisionDesde() As String
            Get
                Return Me.fechaEmisionDesdeField
            End Get
            Set
                Me.fechaEmisionDesdeField = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of fechaEmisionDesde. Either bound can be sent alone, because each is
        ''' omitted only when it is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property fechaEmisionHasta() As String
            Get
                Return Me.fechaEmisionHastaField
            End Get
            Set
                Me.fechaEmisionHastaField = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only when cuitSolicitanteSpecified is True. Text in a reply that does not parse as
        ''' a Long makes deserialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cuitSolicitante() As Long
            Get
                Return Me.cuitSolicitanteField
            End Get
            Set
                Me.cuitSolicitanteField = value
            End Set
        End Property

        ''' <summary>
        ''' Paired by name with cuitSolicitante. If the flag is left False, a cuitSolicitante filter
        ''' is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property cuitSolicitanteSpecified() As Boolean
            Get
                Return Me.cuitSolicitanteFieldSpecified
            End Get
            Set
                Me.cuitSolicitanteFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern: the cuitDestino element appears in the XML only while cuitDestinoSpecified
        ''' is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cuitDestino() As Long
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property

        ''' <summary>
        ''' Set True on reading when the element is present, and left False when it is missing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property cuitDestinoSpecified() As Boolean
            Get
                Return Me.cuitDestinoFieldSpecified
            End Get
            Set
                Me.cuitDestinoFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for the general CTG query: the auth element plus the consultarCTGDatos filter block.
    ''' A Nothing filter block is omitted entirely.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class consultarCTGRequestType

        Private authField As authType

        ''' <summary>
        ''' The filter object is stored by reference, so later changes to it before serialization
        ''' are reflected in the request.
        ''' </summary>
        Private consultarCTGDatosField As consultarCTGDatosType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property consultarCTGDatos() As consultarCTGDatosType
            Get
                Return Me.consultarCTGDatosField
            End Get
            Set
                Me.consultarCTGDatosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request that wraps datosCTGType data under the element name datosConfirmarDefinitivo. The
    ''' element takes the property name, not the type name, so renaming this property changes the
    ''' XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class confirmarDefinitivoRequestType

        Private authField As authType

        Private datosConfirmarDefinitivoField As datosCTGType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property datosConfirmarDefinitivo() As datosCTGType
            Get
                Return Me.datosConfirmarDefinitivoField
            End Get
            Set
                Me.datosConfirmarDefinitivoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Data for rejecting a CTG: cartaPorte and ctg as Longs and motivoRechazo as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class datosRechazarCTGType

        ''' <summary>
        ''' No Specified partner, so cartaPorte is always written, and an unset value goes out as 0.
        ''' </summary>
        Private cartaPorteField As Long

        ''' <summary>
        ''' Same as cartaPorte: always written, 0 when unset.
        ''' </summary>
        Private ctgField As Long

        ''' <summary>
        ''' When motivoRechazo is Nothing, its element is left out, while the two Long elements are
        ''' still sent.
        ''' </summary>
        Private motivoRechazoField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property motivoRechazo() As String
            Get
                Return Me.motivoRechazoField
            End Get
            Set
                Me.motivoRechazoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request that rejects a CTG: the auth element plus the datosRechazarCTG block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class rechazarCTGRequestType

        Private authField As authType

        Private datosRechazarCTGField As datosRechazarCTGType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property datosRechazarCTG() As datosRechazarCTGType
            Get
                Return Me.datosRechazarCTGField
            End Get
            Set
                Me.datosRechazarCTGField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request that redirects a CTG to another destination. It combines the shared datosDesviarCTG
    ''' block with a cuitDestino value placed beside it, not inside it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class desviarCTGAOtroDestinoRequestType

        Private authField As authType

        Private datosDesviarCTGField As datosDesviarCTGType

        ''' <summary>
        ''' Written as a sibling of datosDesviarCTG at request level. Moving this property into the
        ''' shared type would change the XML of both redirect requests. It is always sent, and its
        ''' value is 0 if unset.
        ''' </summary>
        Private cuitDestinoField As Long

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property datosDesviarCTG() As datosDesviarCTGType
            Get
                Return Me.datosDesviarCTGField
            End Get
            Set
                Me.datosDesviarCTGField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cuitDestino() As Long
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Data shared by both redirect requests: cartaPorte and ctg as Longs plus an Integer locality
    ''' code. All three are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class datosDesviarCTGType

        Private cartaPorteField As Long

        Private ctgField As Long

        ''' <summary>
        ''' Stored as a 32-bit Integer. Reply text outside that range, or text that is not a number,
        ''' makes deserialization throw instead of storing a value.
        ''' </summary>
        Private codigoLocalidadDestinoField As Integer

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property codigoLocalidadDestino() As Integer
            Get
                Return Me.codigoLocalidadDestinoField
            End Get
            Set
                Me.codigoLocalidadDestinoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request that redirects a CTG to another establishment: the same datosDesviarCTG block plus
    ''' an establecimiento Long at request level.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class desviarCTGAOtroEstablecimientoRequestType

        Private authField As authType

        Private datosDesviarCTGField As datosDesviarCTGType

        ''' <summary>
        ''' Always written, because it has no Specified partner; it goes out as 0 if never set.
        ''' </summary>
        Private establecimientoField As Long

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property datosDesviarCTG() As datosDesviarCTGType
            Get
                Return Me.datosDesviarCTGField
            End Get
            Set
                Me.datosDesviarCTGField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property establecimiento() As Long
            Get
                Return Me.establecimientoField
            End Get
            Set
                Me.establecimientoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Arrival data: four Long fields that are always written, plus an establecimiento that is
    ''' written only when establecimientoSpecified is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")> _
    Public Class datosConfirmarArriboType

        Private cartaPorteField As Long

        Private ctgField As Long

        Private cuitTransportistaField As Long

        ''' <summary>
        ''' The kilos value is a whole-number Long, so it cannot hold a fractional value.
        ''' </summary>
        Private cantKilosCartaPorteField As Long

        ''' <summary>
        ''' Holds the optional establishment number; its value is ignored by the serializer while
        ''' establecimientoFieldSpecified is False.
        ''' </summary>
        Private establecimientoField As Long

        Private establecimientoFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cantKilosCartaPorte() As Long
            Get
                Return Me.cantKilosCartaPorteField
            End Get
            Set
                Me.cantKilosCartaPorteField = value
            End Set
        End Property

        ''' <summary>
        ''' Worked case: establecimiento set to 7 with establecimientoSpecified False leaves the
        ''' element out. Setting the flag True as well sends establecimiento 7.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property establecimiento() As Long
            Get
                Return Me.establecimientoField
            End Get
            Set
                Me.establecimientoField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore and matched to establecimiento by name. When a reply
        ''' is read, it becomes True only if an establecimiento element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property establecimientoSpecified() As Boolean
            Get
                Return Me.establecimientoFieldSpecified
            End Get
            Set
                Me.establecimientoFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
