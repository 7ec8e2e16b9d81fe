' Defines the data classes that XmlSerializer writes into, and reads back from, the XML bodies of
' the CTG service operations. Each operation has a request class that pairs an auth element with
' that operation's data block. Replies are read into the ReturnType classes, which put a result
' block or list next to an arrayErrores list of error strings. No class holds logic or shared
' state, and each property reads or writes one private backing field. Optional numeric elements
' are switched on by companion Specified flags, which must be set before a request is serialized.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace g4AFIP
    
    ''' <summary>
    ''' Reply of the active-by-patente query. XmlType puts the type in the service namespace, but
    ''' every child element is Unqualified, so the children carry no namespace prefix. If Form were
    ''' changed, the serializer would expect qualified names and quietly leave the properties
    ''' Nothing on read, because it skips elements it does not recognise. DebuggerStepThrough makes
    ''' the debugger step over these property bodies. Serializable only opens the class to runtime
    ''' serialization and is not needed by XmlSerializer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCTGActivosPorPatenteReturnType
        
        ''' <summary>
        ''' Backing array for the result list. It stays Nothing when the reply has no wrapper
        ''' element, and a wrapper with no children gives a zero-length array, so callers should
        ''' test for Nothing before looping.
        ''' </summary>
        Private arrayConsultarCTGActivosPorPatenteResponseField() As detalleConsultaCTGActivoType
        
        ''' <summary>
        ''' Error strings sent back with this reply; Nothing when the arrayErrores wrapper is
        ''' absent.
        ''' </summary>
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' XmlArray names the wrapper element after the property, and XmlArrayItem names each child
        ''' detalleConsultaCTGActivo. For example, a wrapper holding three such children reads as a
        ''' three-slot array, and children with any other name are dropped without an error.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGActivo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayConsultarCTGActivosPorPatenteResponse() As detalleConsultaCTGActivoType()
            Get
                Return Me.arrayConsultarCTGActivosPorPatenteResponseField
            End Get
            Set
                ' Keeps the caller's array reference as is, since arrays are reference types, so
                ' later edits to that array also change what gets serialized.
                Me.arrayConsultarCTGActivosPorPatenteResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each entry is a text element named error. Because IsNullable is false, a Nothing slot is
        ''' not written as a nil element.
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
    ''' Request body for the active-by-patente query: the auth element, then the patente string,
    ''' both unqualified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCTGActivosPorPatenteRequestType
        
        ''' <summary>
        ''' Carries the authType reference only and builds or checks nothing. Element nullability is
        ''' off, so leaving it Nothing removes the auth element from the XML altogether.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Nothing omits the patente element, while an empty string still writes an empty patente
        ''' element, so the two reach the service as different messages.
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
    ''' One rejected CTG row as read from a reply. Every field is a String, including ctg,
    ''' cartaPorte and fechaRechazo, so no numeric or date parsing happens on read and callers
    ''' convert the text themselves.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class detalleConsultaCTGRechazadoType
        
        ''' <summary>
        ''' Text form of the CTG number. Here it is a String, while the request-side blocks hold the
        ''' same number as a Long.
        ''' </summary>
        Private ctgField As String
        
        Private cartaPorteField As String
        
        ''' <summary>
        ''' Raw date text exactly as received; its format is never checked here.
        ''' </summary>
        Private fechaRechazoField As String
        
        Private destinoField As String
        
        Private destinatarioField As String
        
        ''' <summary>
        ''' Free text. A missing element leaves it Nothing rather than an empty string.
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
    ''' Reply of the rejected-CTG query, built like the active-by-patente reply: a wrapped result
    ''' list whose children are named detalleConsultaCTGRechazado, plus the same arrayErrores
    ''' wrapper with error children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCTGRechazadosReturnType
        
        ''' <summary>
        ''' Nothing when the reply carries no arrayConsultarCTGRechazados wrapper. Each child
        ''' element becomes one detalleConsultaCTGRechazadoType.
        ''' </summary>
        Private arrayConsultarCTGRechazadosField() As detalleConsultaCTGRechazadoType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGRechazado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayConsultarCTGRechazados() As detalleConsultaCTGRechazadoType()
            Get
                ' Returns the stored array as is, so a caller that modifies it modifies this
                ' object's contents.
                Return Me.arrayConsultarCTGRechazadosField
            End Get
            Set
                Me.arrayConsultarCTGRechazadosField = value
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
    ''' Request with no filter fields, so the XML body contains only the auth element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCTGRechazadosRequestType
        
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
    ''' One row of the general CTG query result. Unlike consultarCTGDatosType, ctg and cartaPorte
    ''' are Strings here, so numbers sent as Long in the query come back as text in each row.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosConsultarCTGType
        
        ''' <summary>
        ''' Request date kept as raw text, with no parsing or format check.
        ''' </summary>
        Private fechaSolicitudField As String
        
        Private ctgField As String
        
        Private cartaPorteField As String
        
        ''' <summary>
        ''' Status as text. This class maps no codes or values for it.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' A Boolean with no Specified partner. A missing element reads as False, so False cannot
        ''' tell an absent element from an explicit false. When sent, it is always written as true
        ''' or false.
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
    ''' Reply of the general query. It carries a consultarCTGDatos block next to the result list and
    ''' the errors, and each of the three is Nothing when its element is absent from the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCTGReturnType
        
        ''' <summary>
        ''' Filled only when the reply contains a consultarCTGDatos element. Its Long members then
        ''' read as 0 unless their Specified flags came back True.
        ''' </summary>
        Private consultarCTGDatosField As consultarCTGDatosType
        
        ''' <summary>
        ''' Each datosConsultarCTG child element becomes one array slot. A reply with only errors
        ''' leaves this Nothing.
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
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("datosConsultarCTG", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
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
    ''' Filter block of the general query. Each Long filter has a Boolean partner whose name is the
    ''' filter's name plus Specified, marked XmlIgnore. XmlSerializer treats that partner as the
    ''' switch for the element: it writes the element only when the flag is True, and on read it
    ''' sets the flag True when the element is found. String filters need no flag because Nothing
    ''' already omits them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCTGDatosType
        
        ''' <summary>
        ''' Value of the ctg filter. It is a Long, so an unset field holds 0. For example, setting
        ''' ctg to 123 while ctgSpecified stays False sends no ctg element, and the service receives
        ''' no ctg filter at all.
        ''' </summary>
        Private ctgField As Long
        
        ''' <summary>
        ''' Flag read by XmlSerializer through the ctgSpecified property. It defaults to False, and
        ''' deserialization sets it True whenever a ctg element is present.
        ''' </summary>
        Private ctgFieldSpecified As Boolean
        
        Private cartaPorteField As Long
        
        Private cartaPorteFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String filter. Nothing leaves out the element, and any non-Nothing value, even an
        ''' empty one, is sent.
        ''' </summary>
        Private patenteField As String
        
        ''' <summary>
        ''' Start of the emission date range, sent as plain text. No format check is made, and
        ''' nothing here compares it with fechaEmisionHasta.
        ''' </summary>
        Private fechaEmisionDesdeField As String
        
        ''' <summary>
        ''' End of the emission date range. It is written independently of fechaEmisionDesde, so
        ''' either one can be sent alone.
        ''' </summary>
        Private fechaEmisionHastaField As String
        
        ''' <summary>
        ''' 0 is a valid Long, so only cuitSolicitanteSpecified can tell an unset filter apart from
        ''' one deliberately set to 0.
        ''' </summary>
        Private cuitSolicitanteField As Long
        
        Private cuitSolicitanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Sent only when cuitDestinoSpecified is True. Setting the value alone has no effect on
        ''' the XML.
        ''' </summary>
        Private cuitDestinoField As Long
        
        Private cuitDestinoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Sent only when cuitCorredorSpecified is True, like the other optional Long filters.
        ''' </summary>
        Private cuitCorredorField As Long
        
        Private cuitCorredorFieldSpecified As Boolean
        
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
        ''' XmlIgnore keeps the flag itself out of the XML. Without it, the serializer would also
        ''' try to write the flag as an element of its own.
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
        
        ''' <summary>
        ''' Carta de porte filter. Like ctg, it is written only when cartaPorteSpecified is True.
        ''' </summary>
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
        ''' Switch for the cuitSolicitante element. Reset it to False to drop a filter that was set
        ''' earlier, since the Long value cannot be cleared to an absent state.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDestinoSpecified() As Boolean
            Get
                Return Me.cuitDestinoFieldSpecified
            End Get
            Set
                Me.cuitDestinoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCorredor() As Long
            Get
                Return Me.cuitCorredorField
            End Get
            Set
                Me.cuitCorredorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCorredorSpecified() As Boolean
            Get
                Return Me.cuitCorredorFieldSpecified
            End Get
            Set
                Me.cuitCorredorFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for the general query: auth, then the consultarCTGDatos filter block. With no
    ''' Specified flag set and no strings filled, the filter block goes out as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCTGRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Leaving this Nothing removes the whole filter element, which is a different message from
        ''' an empty filter block.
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
    ''' Confirmation data inside the definitive-confirmation reply. ctg and cartaPorte are Long with
    ''' no Specified flags, so they read as 0 when their elements are missing, and 0 cannot be told
    ''' apart from a real value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosConfirmarDefinitivoResponseType
        
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Timestamp as raw text. It is not converted to a date on read.
        ''' </summary>
        Private fechaHoraField As String
        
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
        Public Property fechaHora() As String
            Get
                Return Me.fechaHoraField
            End Get
            Set
                Me.fechaHoraField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of the definitive confirmation: detalle text, a datosResponse block and the error
    ''' list. Callers should check arrayErrores and test datosResponse for Nothing before reading
    ''' its Long fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class confirmarDefinitivoReturnType
        
        ''' <summary>
        ''' Detail text from the reply; Nothing when the element is absent.
        ''' </summary>
        Private detalleField As String
        
        ''' <summary>
        ''' Nothing when the reply has no datosResponse element, for example when only errors came
        ''' back.
        ''' </summary>
        Private datosResponseField As datosConfirmarDefinitivoResponseType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalle() As String
            Get
                Return Me.detalleField
            End Get
            Set
                Me.detalleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosResponse() As datosConfirmarDefinitivoResponseType
            Get
                Return Me.datosResponseField
            End Get
            Set
                Me.datosResponseField = value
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
    ''' Data block for the definitive confirmation. cartaPorte and ctg have no Specified partner, so
    ''' they are written on every send, even as 0. especie and pesoNeto are written only when their
    ''' flags are True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosConfirmarDefinitivoType
        
        ''' <summary>
        ''' Always serialized. Leaving it unset sends 0 instead of omitting the element.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Optional code, written only while especieSpecified is True.
        ''' </summary>
        Private especieField As Long
        
        Private especieFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String with no flag: Nothing omits the element.
        ''' </summary>
        Private codigoCosechaField As String
        
        ''' <summary>
        ''' Net weight. For example, pesoNeto set to 30000 while pesoNetoSpecified is False sends no
        ''' pesoNeto element, so the weight never reaches the service.
        ''' </summary>
        Private pesoNetoField As Long
        
        Private pesoNetoFieldSpecified As Boolean
        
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
        Public Property especie() As Long
            Get
                Return Me.especieField
            End Get
            Set
                Me.especieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property especieSpecified() As Boolean
            Get
                Return Me.especieFieldSpecified
            End Get
            Set
                Me.especieFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoCosecha() As String
            Get
                Return Me.codigoCosechaField
            End Get
            Set
                Me.codigoCosechaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNeto() As Long
            Get
                Return Me.pesoNetoField
            End Get
            Set
                Me.pesoNetoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set True together with pesoNeto for the weight to be sent. It is excluded from
        ''' the XML by XmlIgnore.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoSpecified() As Boolean
            Get
                Return Me.pesoNetoFieldSpecified
            End Get
            Set
                Me.pesoNetoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for the definitive confirmation: auth, then the datosConfirmarDefinitivo block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class confirmarDefinitivoRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Nothing omits the data block. When it is present, its cartaPorte and ctg always go out.
        ''' </summary>
        Private datosConfirmarDefinitivoField As datosConfirmarDefinitivoType
        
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
        Public Property datosConfirmarDefinitivo() As datosConfirmarDefinitivoType
            Get
                Return Me.datosConfirmarDefinitivoField
            End Get
            Set
                Me.datosConfirmarDefinitivoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Data block for rejecting a CTG. Every send writes both Long elements, as 0 when unset, and
    ''' motivoRechazo unless it is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosRechazarCTGType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Reason text, sent as given with no length or content check here.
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
    ''' Request for the rejection: auth, then datosRechazarCTG.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class rechazarCTGRequestType
        
        Private authField As authType
        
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
    ''' Request to divert to another destination. It holds the shared datosDesviarCTG block and a
    ''' cuitDestino element after it at the same level. cuitDestino has no Specified flag, so it is
    ''' always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class desviarCTGAOtroDestinoRequestType
        
        Private authField As authType
        
        Private datosDesviarCTGField As datosDesviarCTGType
        
        ''' <summary>
        ''' Written even when unset, in which case the service receives 0.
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
    ''' Divert data shared by both divert requests. Each request adds its own sibling element next
    ''' to this block, so a change here affects both operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosDesviarCTGType
        
        ''' <summary>
        ''' Always written, with no Specified flag, like ctg beside it.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Integer maps to a signed 32-bit XML integer. No range check is applied to the locality
        ''' code.
        ''' </summary>
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' UInteger maps to unsignedInt, so it cannot hold a negative distance. Under Option Strict
        ''' On, an Integer must be converted explicitly, for example with CUInt, and a negative
        ''' value then raises OverflowException.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        ''' <summary>
        ''' Text field, omitted when Nothing.
        ''' </summary>
        Private turnoField As String
        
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
        Public Property kmARecorrer() As UInteger
            Get
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property turno() As String
            Get
                Return Me.turnoField
            End Get
            Set
                Me.turnoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request to divert to another establishment. It shares datosDesviarCTGType with the
    ''' destination variant and adds an establecimiento Long after the block, which is always
    ''' written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class desviarCTGAOtroEstablecimientoRequestType
        
        Private authField As authType
        
        Private datosDesviarCTGField As datosDesviarCTGType
        
        ''' <summary>
        ''' No Specified partner here, unlike establecimiento in datosConfirmarArriboType, so 0 is
        ''' sent when it is unset.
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
    ''' Arrival confirmation data. Of its Long fields, only establecimiento is optional through
    ''' establecimientoSpecified; the others are always written, as 0 when unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosConfirmarArriboType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Always sent, since it has no Specified flag.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' Always sent, since it has no Specified flag.
        ''' </summary>
        Private cuitChoferField As Long
        
        ''' <summary>
        ''' Kilogram count held as a Long, with no sign or range check in this class.
        ''' </summary>
        Private cantKilosCartaPorteField As Long
        
        ''' <summary>
        ''' Kept as a String, so whatever text the caller sets is sent unchanged, and Nothing omits
        ''' the element.
        ''' </summary>
        Private consumoPropioField As String
        
        ''' <summary>
        ''' Sent only while establecimientoSpecified is True.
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
        Public Property cuitChofer() As Long
            Get
                Return Me.cuitChoferField
            End Get
            Set
                Me.cuitChoferField = value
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
        Public Property consumoPropio() As String
            Get
                Return Me.consumoPropioField
            End Get
            Set
                Me.consumoPropioField = value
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
        ''' Switch for the establecimiento element. XmlIgnore keeps it out of the XML, and
        ''' deserialization sets it True when the element is read.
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
