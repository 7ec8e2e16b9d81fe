' Defines the XML shapes of the requests and replies for a set of CTG operations. XmlSerializer
' maps them to and from elements in the namespace named by each XmlType attribute. Every class
' whose name ends in RequestType carries an auth element of type authType plus that operation's
' data. Every class whose name ends in ReturnType carries its result data next to an arrayErrores
' list of error strings, so a caller checks that list and the result field for Nothing. The
' classes are plain fields behind get/set properties, so all the wire rules live in the
' attributes: wrapped lists, unqualified child elements, and the ...Specified flags that decide
' whether an optional numeric element is written. The shared attributes also mark the classes as
' Serializable, make the debugger step over their members, and open them in the code view.
Imports System
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace g1AFIP
    
    ''' <summary>
    ''' Reply for the establishment query: a list of Long values read from repeated establecimiento
    ''' elements, and a list of error texts read from error elements. Either list can be Nothing, so
    ''' test both before looping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarEstablecimientosReturnType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no arrayEstablecimientos wrapper element. A wrapper
        ''' with no children gives a zero-length array instead. So Nothing and Length 0 are two
        ''' distinct cases a caller must handle.
        ''' </summary>
        Private arrayEstablecimientosField() As Long
        
        ''' <summary>
        ''' Holds one string per error element, kept in document order. An empty error element gives
        ''' an empty string rather than Nothing.
        ''' </summary>
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' XmlArray writes a wrapper element named after the property, and XmlArrayItem names each
        ''' child establecimiento. Both are unqualified, so they are written without a namespace
        ''' even though the type has one. Each child's text must parse as a 64-bit integer, or
        ''' deserialization throws an InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("establecimiento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayEstablecimientos() As Long()
            Get
                ' Returns the stored array reference itself, so a caller that changes an element
                ' also changes what this object will serialize.
                Return Me.arrayEstablecimientosField
            End Get
            Set
                ' Keeps the caller's array reference rather than a copy. Changing that array after
                ' this assignment changes this object too.
                Me.arrayEstablecimientosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper-and-item layout as arrayEstablecimientos, with items named error.
        ''' IsNullable False means a Nothing entry is skipped on write instead of being sent as a
        ''' nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Request for the establishment list, and the only input is the auth element. It is serialized
    ''' as the type named by the class, under the namespace given above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarEstablecimientosRequestType
        
        ''' <summary>
        ''' With the default IsNullable of False, leaving this Nothing omits the auth element from
        ''' the request entirely rather than sending an empty one.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Unqualified form writes auth without a namespace prefix, nested under the request
        ''' element that does carry the type namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Reply for the PDF constancia request: one archivo string plus the usual error list. This
    ''' class does no decoding or validation of archivo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarConstanciaCTGPDFReturnType
        
        ''' <summary>
        ''' Holds the archivo element text exactly as read. A missing element leaves Nothing, while
        ''' an empty element gives an empty string.
        ''' </summary>
        Private archivoField As String
        
        ''' <summary>
        ''' Error texts for the PDF request. It stays Nothing when the reply has no arrayErrores
        ''' wrapper.
        ''' </summary>
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Single unqualified element, so archivo is read as the text content of one child element
        ''' with no namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property archivo() As String
            Get
                Return Me.archivoField
            End Get
            Set
                Me.archivoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Here XmlArray is listed before XmlArrayItem. The order of attributes does not change the
        ''' XML, which is the same wrapper-with-error-children layout as the other replies.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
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
    ''' Request for one constancia PDF, identified by a Long ctg together with auth.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarConstanciaCTGPDFRequestType
        
        ''' <summary>
        ''' Omitted from the XML when Nothing, as with every reference-typed property in these
        ''' classes.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' A Long with no ...Specified companion, so it is always written. An object whose ctg was
        ''' never set sends ctg as 0.
        ''' </summary>
        Private ctgField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is written as a plain decimal integer in an unqualified ctg element, for
        ''' example 12345 becomes &lt;ctg&gt;12345&lt;/ctg&gt;.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' One row of the active-CTG-by-patente reply. Every member is a String, including pesoNeto and
    ''' both fecha fields, so nothing is parsed. A malformed number or date in the reply never makes
    ''' deserialization fail, and callers must convert and validate the text themselves.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class detalleConsultaCTGActivoType
        
        ''' <summary>
        ''' Kept as text here, while the request classes hold ctg as Long. Comparing the two needs
        ''' an explicit conversion.
        ''' </summary>
        Private ctgField As String
        
        Private cartaPorteField As String
        
        Private patenteField As String
        
        ''' <summary>
        ''' Read as raw text. Converting it to a number, and handling an empty or missing value, is
        ''' left to the caller.
        ''' </summary>
        Private pesoNetoField As String
        
        ''' <summary>
        ''' Date text as sent. No format is enforced by this class.
        ''' </summary>
        Private fechaEmisionField As String
        
        ''' <summary>
        ''' Like fechaEmision, this is raw text. Comparing it with fechaEmision needs the caller to
        ''' parse both first.
        ''' </summary>
        Private fechaVencimientoField As String
        
        ''' <summary>
        ''' Each String member becomes Nothing when its element is missing and an empty string when
        ''' the element is present but empty.
        ''' </summary>
        Private usuarioSolicitanteField As String
        
        Private usuarioRealField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As String
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As String
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patente() As String
            Get
                Return Me.patenteField
            End Get
            Set
                Me.patenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNeto() As String
            Get
                Return Me.pesoNetoField
            End Get
            Set
                Me.pesoNetoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmision() As String
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVencimiento() As String
            Get
                Return Me.fechaVencimientoField
            End Get
            Set
                Me.fechaVencimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property usuarioSolicitante() As String
            Get
                Return Me.usuarioSolicitanteField
            End Get
            Set
                Me.usuarioSolicitanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Reply for the active-by-patente query: rows of detalleConsultaCTGActivoType read from
    ''' detalleConsultaCTGActivo children, plus error strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCTGActivosPorPatenteReturnType
        
        ''' <summary>
        ''' Nothing when the wrapper element is absent, and a zero-length array when the wrapper has
        ''' no detalleConsultaCTGActivo children.
        ''' </summary>
        Private arrayConsultarCTGActivosPorPatenteResponseField() As detalleConsultaCTGActivoType
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Each child element is deserialized into a new detalleConsultaCTGActivoType through that
        ''' class's own unqualified element mappings.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGActivo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayConsultarCTGActivosPorPatenteResponse() As detalleConsultaCTGActivoType()
            Get
                Return Me.arrayConsultarCTGActivosPorPatenteResponseField
            End Get
            Set
                Me.arrayConsultarCTGActivosPorPatenteResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Error list, with the same layout and Nothing-versus-empty behaviour as the other
        ''' arrayErrores properties.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Request that filters by patente. The filter is plain text passed through unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCTGActivosPorPatenteRequestType
        
        ''' <summary>
        ''' Auth element for this request, omitted from the XML when Nothing.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Leaving this Nothing omits the patente element. An empty string instead sends an empty
        ''' patente element, which is a different request.
        ''' </summary>
        Private patenteField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' One row of the rejected-CTG reply. Every member is a String, so fechaRechazo and the other
    ''' values arrive as unparsed text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class detalleConsultaCTGRechazadoType
        
        Private ctgField As String
        
        Private cartaPorteField As String
        
        ''' <summary>
        ''' Raw date text. The caller must parse it before comparing or sorting rows.
        ''' </summary>
        Private fechaRechazoField As String
        
        Private destinoField As String
        
        Private destinatarioField As String
        
        ''' <summary>
        ''' Free text that may be Nothing when the element is missing.
        ''' </summary>
        Private observacionesField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As String
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As String
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaRechazo() As String
            Get
                Return Me.fechaRechazoField
            End Get
            Set
                Me.fechaRechazoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property destino() As String
            Get
                Return Me.destinoField
            End Get
            Set
                Me.destinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property destinatario() As String
            Get
                Return Me.destinatarioField
            End Get
            Set
                Me.destinatarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Reply for the rejected-CTG query: rows read from detalleConsultaCTGRechazado children plus
    ''' error strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCTGRechazadosReturnType
        
        ''' <summary>
        ''' Nothing when the wrapper element is absent. Check it before reading Length.
        ''' </summary>
        Private arrayConsultarCTGRechazadosField() As detalleConsultaCTGRechazadoType
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Each child element is read into a detalleConsultaCTGRechazadoType row.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGRechazado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayConsultarCTGRechazados() As detalleConsultaCTGRechazadoType()
            Get
                Return Me.arrayConsultarCTGRechazadosField
            End Get
            Set
                Me.arrayConsultarCTGRechazadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Request for the rejected list. Only auth is sent, so no filter can be given through this
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCTGRechazadosRequestType
        
        ''' <summary>
        ''' Omitted when Nothing, which leaves the request element with no children.
        ''' </summary>
        Private authField As authType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' One result row of the general consultarCTG reply. Four members are text; imprimeConstancia
    ''' is the only typed value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosConsultarCTGType
        
        Private fechaSolicitudField As String
        
        Private ctgField As String
        
        Private cartaPorteField As String
        
        Private estadoField As String
        
        ''' <summary>
        ''' Defaults to False when the element is missing. When present, the text must be a valid
        ''' xsd:boolean such as true, false, 1 or 0, or deserialization throws an
        ''' InvalidOperationException.
        ''' </summary>
        Private imprimeConstanciaField As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaSolicitud() As String
            Get
                Return Me.fechaSolicitudField
            End Get
            Set
                Me.fechaSolicitudField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As String
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As String
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written back out as the lowercase text true or false.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Reply for consultarCTG. It holds a consultarCTGDatosType object, a list of datosConsultarCTG
    ''' rows and error strings, and any of the three may be Nothing after deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCTGReturnType
        
        ''' <summary>
        ''' Holds the consultarCTGDatos element when the reply has one, using the same class that
        ''' the request fills with filter values.
        ''' </summary>
        Private consultarCTGDatosField As consultarCTGDatosType
        
        ''' <summary>
        ''' Nothing when the wrapper is absent, and zero-length when it has no datosConsultarCTG
        ''' children.
        ''' </summary>
        Private arrayDatosConsultarCTGField() As datosConsultarCTGType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property consultarCTGDatos() As consultarCTGDatosType
            Get
                Return Me.consultarCTGDatosField
            End Get
            Set
                Me.consultarCTGDatosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("datosConsultarCTG", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayDatosConsultarCTG() As datosConsultarCTGType()
            Get
                Return Me.arrayDatosConsultarCTGField
            End Get
            Set
                Me.arrayDatosConsultarCTGField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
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
    ''' Filter values for consultarCTG. The four Long members use XmlSerializer's Specified pattern:
    ''' a public Boolean property named after a member plus Specified decides whether that member's
    ''' element is written, and on read it becomes True when the element was present. For example,
    ''' cartaPorte = 0 with cartaPorteSpecified False writes no cartaPorte element, and with
    ''' cartaPorteSpecified True writes &lt;cartaPorte&gt;0&lt;/cartaPorte&gt;. The three String
    ''' filters have no flag; they are omitted only when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCTGDatosType
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Must be set True by the caller for ctg to be sent. Assigning ctg alone does not change
        ''' this flag.
        ''' </summary>
        Private ctgFieldSpecified As Boolean
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Paired with cartaPorte. When False, the cartaPorte value is ignored on write whatever it
        ''' holds.
        ''' </summary>
        Private cartaPorteFieldSpecified As Boolean
        
        ''' <summary>
        ''' String filter without a Specified flag. Nothing leaves it out, and an empty string sends
        ''' an empty element.
        ''' </summary>
        Private patenteField As String
        
        ''' <summary>
        ''' The date range bounds are plain strings, so their format and their order relative to
        ''' fechaEmisionHasta are not checked here.
        ''' </summary>
        Private fechaEmisionDesdeField As String
        
        Private fechaEmisionHastaField As String
        
        ''' <summary>
        ''' Paired with cuitSolicitanteSpecified. It is sent only when that flag is True.
        ''' </summary>
        Private cuitSolicitanteField As Long
        
        Private cuitSolicitanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paired with cuitDestinoSpecified. It is sent only when that flag is True.
        ''' </summary>
        Private cuitDestinoField As Long
        
        Private cuitDestinoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML while XmlSerializer still uses it to decide
        ''' whether to write ctg.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ctgSpecified() As Boolean
            Get
                Return Me.ctgFieldSpecified
            End Get
            Set
                Me.ctgFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cartaPorteSpecified() As Boolean
            Get
                Return Me.cartaPorteFieldSpecified
            End Get
            Set
                Me.cartaPorteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patente() As String
            Get
                Return Me.patenteField
            End Get
            Set
                Me.patenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmisionDesde() As String
            Get
                Return Me.fechaEmisionDesdeField
            End Get
            Set
                Me.fechaEmisionDesdeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmisionHasta() As String
            Get
                Return Me.fechaEmisionHastaField
            End Get
            Set
                Me.fechaEmisionHastaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitSolicitante() As Long
            Get
                Return Me.cuitSolicitanteField
            End Get
            Set
                Me.cuitSolicitanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this True without assigning cuitSolicitante sends cuitSolicitante as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitSolicitanteSpecified() As Boolean
            Get
                Return Me.cuitSolicitanteFieldSpecified
            End Get
            Set
                Me.cuitSolicitanteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestino() As Long
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After reading a reply, True means a cuitDestino element was present, which separates a
        ''' real 0 from an absent value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Request for consultarCTG: auth plus one consultarCTGDatos filter object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCTGRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Omitted when Nothing. When present, only the filters that are non-Nothing strings, or
        ''' Longs whose Specified flag is True, appear inside it.
        ''' </summary>
        Private consultarCTGDatosField As consultarCTGDatosType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Request for confirmarDefinitivo: auth plus a nested datosConfirmarDefinitivo element of type
    ''' datosCTGType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class confirmarDefinitivoRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Written under the element name datosConfirmarDefinitivo, not the type name, because
        ''' XmlElement without a name uses the property name.
        ''' </summary>
        Private datosConfirmarDefinitivoField As datosCTGType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Data for rejecting a CTG: two Longs that are always written and one optional text reason.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosRechazarCTGType
        
        ''' <summary>
        ''' There is no Specified flag, so an unset value sends 0.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Omitted from the XML when Nothing.
        ''' </summary>
        Private motivoRechazoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Request for rechazarCTG: auth plus one datosRechazarCTG element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class rechazarCTGRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Omitted when Nothing, and then the request carries only auth.
        ''' </summary>
        Private datosRechazarCTGField As datosRechazarCTGType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Request for the desviar-to-otro-destino operation. cuitDestino sits beside datosDesviarCTG
    ''' as a sibling element, not inside it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class desviarCTGAOtroDestinoRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Shares datosDesviarCTGType with desviarCTGAOtroEstablecimientoRequestType. A change to
        ''' that class alters both requests.
        ''' </summary>
        Private datosDesviarCTGField As datosDesviarCTGType
        
        ''' <summary>
        ''' A Long with no Specified flag, so it is always written and defaults to 0.
        ''' </summary>
        Private cuitDestinoField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosDesviarCTG() As datosDesviarCTGType
            Get
                Return Me.datosDesviarCTGField
            End Get
            Set
                Me.datosDesviarCTGField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Data shared by both desviar requests: cartaPorte and ctg as Long and a destination code as
    ''' Integer, all always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosDesviarCTGType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Integer, so it accepts values only up to 2147483647. A larger Long must be narrowed by
        ''' the caller before it can be assigned.
        ''' </summary>
        Private codigoLocalidadDestinoField As Integer
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Request for the desviar-to-otro-establecimiento operation. Its extra establecimiento Long
    ''' sits beside datosDesviarCTG.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class desviarCTGAOtroEstablecimientoRequestType
        
        Private authField As authType
        
        Private datosDesviarCTGField As datosDesviarCTGType
        
        ''' <summary>
        ''' Always written because it has no Specified flag. An unset value sends 0.
        ''' </summary>
        Private establecimientoField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosDesviarCTG() As datosDesviarCTGType
            Get
                Return Me.datosDesviarCTGField
            End Get
            Set
                Me.datosDesviarCTGField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Data for confirming arrival. Four Long members are always written, and establecimiento is
    ''' optional through establecimientoSpecified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosConfirmarArriboType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Always written. An unset value sends 0, since there is no Specified flag.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' Whole kilos as a Long, sent as an integer with no fraction.
        ''' </summary>
        Private cantKilosCartaPorteField As Long
        
        ''' <summary>
        ''' Sent only when establecimientoSpecified is True. Otherwise the element is left out
        ''' whatever this value is.
        ''' </summary>
        Private establecimientoField As Long
        
        Private establecimientoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantKilosCartaPorte() As Long
            Get
                Return Me.cantKilosCartaPorteField
            End Get
            Set
                Me.cantKilosCartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property establecimiento() As Long
            Get
                Return Me.establecimientoField
            End Get
            Set
                Me.establecimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The caller sets this True to include establecimiento. After a read it tells whether the
        ''' element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
