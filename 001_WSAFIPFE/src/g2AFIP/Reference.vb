' Holds the data classes that XmlSerializer maps to and from the XML messages of the
' CTGService_v3.0 namespace. Request classes pair an authType with an operation-specific datos
' object. Reply classes carry result data together with an arrayErrores list. Every class keeps
' its values in private backing fields behind Get/Set properties that do no checking, so whatever
' a caller assigns is written out unchanged, and whatever the XML holds is read back unchanged.
' Callers must handle the loose parts themselves: dates arrive as plain strings, arrays can be
' Nothing, and Long members read 0 when their element is missing.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIP
    
    ''' <summary>
    ''' Every class in this namespace uses this same attribute set. XmlTypeAttribute places the type
    ''' in the service's XML namespace. Form Unqualified on each member writes its child element
    ''' without a namespace. No ElementName is given, so element names come straight from property
    ''' names, and renaming a property changes the XML the service sees. Serializable allows runtime
    ''' serialization of instances. DebuggerStepThrough makes the debugger skip these accessors.
    ''' DesignerCategory code keeps Visual Studio from opening the class in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCTGExcelReturnType
        
        ''' <summary>
        ''' Holds the archivo element's text exactly as received, with no decoding or length check.
        ''' If the reply has no archivo element, this stays Nothing.
        ''' </summary>
        Private archivoField As String
        
        ''' <summary>
        ''' Stays Nothing when the reply has no arrayErrores wrapper element, so test it for Nothing
        ''' before looping over it or reading Length.
        ''' </summary>
        Private arrayErroresField() As String
        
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
        ''' Maps to an arrayErrores wrapper element whose children are each named error. Example:
        ''' the array {"a","b"} is written as the wrapper holding two error children, and reading
        ''' that XML gives back a two-item array. Because IsNullable is false, a Nothing entry is
        ''' skipped instead of being written as a nil element. A Nothing array leaves out the
        ''' wrapper entirely.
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
    ''' Wraps a single dummyReturnType under a response element. A reply without that element leaves
    ''' response as Nothing, so check response for Nothing before reading response.appserver or the
    ''' other two members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class dummyResponseType
        
        ''' <summary>
        ''' Stores the reference it is given, not a copy. Changing the dummyReturnType object after
        ''' assigning it therefore changes what this wrapper later serializes.
        ''' </summary>
        Private responseField As dummyReturnType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property response() As dummyReturnType
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries three strings, appserver, authserver and dbserver, as plain text. Nothing in this
    ''' class interprets their values. Any element missing from the XML leaves its property Nothing
    ''' rather than an empty string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class dummyReturnType
        
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply shape holding datosResponse as the result record and arrayErrores as error texts. The
    ''' class does not make the two exclusive, and either can be Nothing, so callers should check
    ''' both instead of assuming one implies the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class modificarRemitenteComercialReturnType
        
        ''' <summary>
        ''' Is Nothing when the reply has no datosResponse element. That can happen at the same time
        ''' as arrayErrores having entries.
        ''' </summary>
        Private datosResponseField As datosModificarRemitenteComercialResponseType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosResponse() As datosModificarRemitenteComercialResponseType
            Get
                Return Me.datosResponseField
            End Get
            Set
                Me.datosResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper-plus-error-items mapping as
        ''' consultarCTGExcelReturnType.arrayErrores, with the same Nothing behaviour for a missing
        ''' wrapper and for Nothing entries.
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
    ''' Request shape that pairs credentials with the data to change. A Nothing reference member is
    ''' left out of the XML rather than sent as an empty element, so a request with either property
    ''' unset goes out without that element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class modificarRemitenteComercialRequestType
        
        ''' <summary>
        ''' Holds a reference to the caller's authType, not a copy. One credentials object can be
        ''' shared by several requests, and a later change to its token or sign appears in every
        ''' request that points to it.
        ''' </summary>
        Private authField As authType
        
        Private datosModificarRemitenteComercialField As datosModificarRemitenteComercialType
        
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
        Public Property datosModificarRemitenteComercial() As datosModificarRemitenteComercialType
            Get
                Return Me.datosModificarRemitenteComercialField
            End Get
            Set
                Me.datosModificarRemitenteComercialField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Credentials block sent with requests. token and sign are strings passed through untouched,
    ''' with no trimming or format check. cuitRepresentado is a Long.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class authType
        
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' A Long with no Specified companion is always serialized. If it is never set, it goes out
        ''' as 0 instead of being omitted.
        ''' </summary>
        Private cuitRepresentadoField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRepresentado() As Long
            Get
                Return Me.cuitRepresentadoField
            End Get
            Set
                Me.cuitRepresentadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result record that holds the anterior and nuevo cuit and nombre values side by side,
    ''' together with the cartaPorte and ctg it applies to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosModificarRemitenteComercialResponseType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Only this Long has a Specified companion. So for this member alone a reader can tell a
        ''' missing element from a real 0. For cartaPorte, ctg and cuitRemitenteComercialNuevo, both
        ''' cases read as 0.
        ''' </summary>
        Private cuitRemitenteComercialAnteriorField As Long
        
        ''' <summary>
        ''' Backing flag for cuitRemitenteComercialAnteriorSpecified. The serializer sets it while
        ''' reading, and it decides whether the value is written.
        ''' </summary>
        Private cuitRemitenteComercialAnteriorFieldSpecified As Boolean
        
        Private nombreRemitenteComercialAnteriorField As String
        
        Private cuitRemitenteComercialNuevoField As Long
        
        Private nombreRemitenteComercialNuevoField As String
        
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
        Public Property cuitRemitenteComercialAnterior() As Long
            Get
                Return Me.cuitRemitenteComercialAnteriorField
            End Get
            Set
                Me.cuitRemitenteComercialAnteriorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the XmlSerializer convention that a Boolean named after a member plus Specified
        ''' decides whether that member is written, and is set True on reading when the element is
        ''' present. XmlIgnore keeps the flag itself out of the XML. Example: a reply without the
        ''' element gives cuitRemitenteComercialAnterior 0 with this flag False. An explicit element
        ''' holding 0 gives 0 with this flag True. When building this object by hand, leaving the
        ''' flag False drops the value from the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitRemitenteComercialAnteriorSpecified() As Boolean
            Get
                Return Me.cuitRemitenteComercialAnteriorFieldSpecified
            End Get
            Set
                Me.cuitRemitenteComercialAnteriorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Can be Nothing when the element is absent. Unlike the cuit above it, there is no
        ''' Specified flag, because a Nothing string is already distinguishable from an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreRemitenteComercialAnterior() As String
            Get
                Return Me.nombreRemitenteComercialAnteriorField
            End Get
            Set
                Me.nombreRemitenteComercialAnteriorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has no Specified companion, so it is always written and reads 0 when its element is
        ''' missing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRemitenteComercialNuevo() As Long
            Get
                Return Me.cuitRemitenteComercialNuevoField
            End Get
            Set
                Me.cuitRemitenteComercialNuevoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreRemitenteComercialNuevo() As String
            Get
                Return Me.nombreRemitenteComercialNuevoField
            End Get
            Set
                Me.nombreRemitenteComercialNuevoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Input data for modificarRemitenteComercialRequestType. cartaPorte, ctg and
    ''' cuitRemitenteComercialOIntermediario are Longs, always written, and 0 if unset. The two
    ''' String members that follow are sent as text with no check of allowed values here, and they
    ''' are omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosModificarRemitenteComercialType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        Private cuitRemitenteComercialOIntermediarioField As Long
        
        Private remitenteComercialOIntermediarioComoCanjeadorField As String
        
        Private correspondeRemitenteComercialOIntermediarioProductorField As String
        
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
        Public Property cuitRemitenteComercialOIntermediario() As Long
            Get
                Return Me.cuitRemitenteComercialOIntermediarioField
            End Get
            Set
                Me.cuitRemitenteComercialOIntermediarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as a String, so any text the caller assigns is sent as-is. Which values the
        ''' service accepts is not enforced by this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitenteComercialOIntermediarioComoCanjeador() As String
            Get
                Return Me.remitenteComercialOIntermediarioComoCanjeadorField
            End Get
            Set
                Me.remitenteComercialOIntermediarioComoCanjeadorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has the same free-text behaviour as the member above. Leaving it Nothing omits the
        ''' element instead of sending an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property correspondeRemitenteComercialOIntermediarioProductor() As String
            Get
                Return Me.correspondeRemitenteComercialOIntermediarioProductorField
            End Get
            Set
                Me.correspondeRemitenteComercialOIntermediarioProductorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply that lists pending items in three separate typed lists plus error texts. Each list
    ''' maps to its own wrapper element. The wrapper's children carry the item name given in that
    ''' list's XmlArrayItemAttribute and are read into the matching entry class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGsPendientesResolucionReturnType
        
        ''' <summary>
        ''' Any of the three lists can be Nothing independently of the others, whenever its wrapper
        ''' element is missing. A caller counting pending items must treat Nothing as zero entries
        ''' rather than reading Length directly.
        ''' </summary>
        Private arrayCTGsRechazadosAResolverField() As CTGRechazadosAResolverType
        
        Private arrayCTGsOtorgadosAResolverField() As CTGOtorgadosAResolverType
        
        Private arrayCTGsConfirmadosAResolverField() As CTGConfirmadosAResolverType
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Example: an arrayCTGsRechazadosAResolver wrapper holding two CTGRechazadosAResolver
        ''' children gives an array of length 2. The child name must match exactly. Children with
        ''' another name inside the wrapper are not placed in this array, because XmlSerializer
        ''' skips unknown elements by default.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("CTGRechazadosAResolver", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCTGsRechazadosAResolver() As CTGRechazadosAResolverType()
            Get
                Return Me.arrayCTGsRechazadosAResolverField
            End Get
            Set
                Me.arrayCTGsRechazadosAResolverField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has the same mapping as the list above, but each child must be named
        ''' CTGOtorgadosAResolver and is read into a CTGOtorgadosAResolverType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("CTGOtorgadosAResolver", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCTGsOtorgadosAResolver() As CTGOtorgadosAResolverType()
            Get
                Return Me.arrayCTGsOtorgadosAResolverField
            End Get
            Set
                Me.arrayCTGsOtorgadosAResolverField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has the same mapping again, with children named CTGConfirmadosAResolver that are read
        ''' into CTGConfirmadosAResolverType entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("CTGConfirmadosAResolver", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCTGsConfirmadosAResolver() As CTGConfirmadosAResolverType()
            Get
                Return Me.arrayCTGsConfirmadosAResolverField
            End Get
            Set
                Me.arrayCTGsConfirmadosAResolverField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The error texts for this reply. A Nothing value here means no arrayErrores wrapper
        ''' arrived. It does not by itself mean the three lists are filled.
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
    ''' One entry of the arrayCTGsConfirmadosAResolver list. ctg and cartaPorte are Longs that read
    ''' 0 when missing. fechaConfirmacionArribo stays raw text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGConfirmadosAResolverType
        
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Kept as a String with no parsing or validation, so sorting or comparing by date requires
        ''' the caller to parse it first. A missing element leaves it Nothing.
        ''' </summary>
        Private fechaConfirmacionArriboField As String
        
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
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaConfirmacionArribo() As String
            Get
                Return Me.fechaConfirmacionArriboField
            End Get
            Set
                Me.fechaConfirmacionArriboField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the arrayCTGsOtorgadosAResolver list. Its ctg and cartaPorte Longs read 0 when
    ''' absent. fechaEmision and destino are unparsed strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGOtorgadosAResolverType
        
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Raw date text, stored just as the reply sent it. Any conversion to a date type belongs
        ''' to the caller.
        ''' </summary>
        Private fechaEmisionField As String
        
        Private destinoField As String
        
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
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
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
        Public Property destino() As String
            Get
                Return Me.destinoField
            End Get
            Set
                Me.destinoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the arrayCTGsRechazadosAResolver list. Its ctg and cartaPorte pair has the same
    ''' names and types as the members of the datos classes for the two CTGRechazado requests below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGRechazadosAResolverType
        
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Another date kept as text. fechaRechazo is compared or parsed only by whoever reads it.
        ''' </summary>
        Private fechaRechazoField As String
        
        Private destinoField As String
        
        ''' <summary>
        ''' Like destino and observaciones, this is free text as far as this class goes, and it is
        ''' Nothing when its element is missing.
        ''' </summary>
        Private destinatarioField As String
        
        Private observacionesField As String
        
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
        Public Property cartaPorte() As Long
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
    ''' Request that holds only credentials. A Nothing auth is omitted, leaving the request element
    ''' with no children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class ctgsPendientesResolucionRequestType
        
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
    ''' Request shape that pairs auth with datosCambiarDestinoDestinatarioCTGRechazado. As in the
    ''' other request classes, either member left Nothing is simply not written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class cambiarDestinoDestinatarioCTGRechazadoRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Holds the caller's data object by reference, so editing that object after assigning it
        ''' changes what gets sent.
        ''' </summary>
        Private datosCambiarDestinoDestinatarioCTGRechazadoField As datosCambiarDestinoDestinatarioCTGRechazadoType
        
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
        Public Property datosCambiarDestinoDestinatarioCTGRechazado() As datosCambiarDestinoDestinatarioCTGRechazadoType
            Get
                Return Me.datosCambiarDestinoDestinatarioCTGRechazadoField
            End Get
            Set
                Me.datosCambiarDestinoDestinatarioCTGRechazadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Data for the datosCambiarDestinoDestinatarioCTGRechazado element. Every member is a value
    ''' type with no Specified flag, so all six are always written, and an unset member goes out as
    ''' 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosCambiarDestinoDestinatarioCTGRechazadoType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' An Integer, unlike the Long identifiers beside it. Values above 2147483647 cannot be
        ''' stored, and assigning a larger Long fails at run time rather than at compile time,
        ''' because Option Strict is Off.
        ''' </summary>
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' Is written even when never set, in which case the service receives 0 instead of a
        ''' missing element.
        ''' </summary>
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
        ''' <summary>
        ''' Unsigned 32-bit, with a range of 0 to 4294967295. Because Option Strict is Off,
        ''' assigning a signed value compiles. With Visual Basic's default overflow checking, a
        ''' negative value such as -5 then throws OverflowException at run time instead of wrapping
        ''' around.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestino() As Long
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestinatario() As Long
            Get
                Return Me.cuitDestinatarioField
            End Get
            Set
                Me.cuitDestinatarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kmARecorrer() As UInteger
            Get
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request shape that pairs auth with datosRegresarAOrigenCTGRechazado. A Nothing member is
    ''' left out of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class regresarAOrigenCTGRechazadoRequestType
        
        Private authField As authType
        
        Private datosRegresarAOrigenCTGRechazadoField As datosRegresarAOrigenCTGRechazadoType
        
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
        Public Property datosRegresarAOrigenCTGRechazado() As datosRegresarAOrigenCTGRechazadoType
            Get
                Return Me.datosRegresarAOrigenCTGRechazadoField
            End Get
            Set
                Me.datosRegresarAOrigenCTGRechazadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries only cartaPorte, ctg and kmARecorrer. They have the same always-written, 0-if-unset
    ''' behaviour as datosCambiarDestinoDestinatarioCTGRechazadoType, and kmARecorrer has the same
    ''' unsigned range and overflow behaviour.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosRegresarAOrigenCTGRechazadoType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Like the field of the same name above, it holds 0 to 4294967295, and a negative
        ''' assignment fails at run time rather than being sent.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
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
        Public Property kmARecorrer() As UInteger
            Get
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
            End Set
        End Property
    End Class
End Namespace
