' Holds the XML data classes for a web service's requests and replies. Every class here is bound
' to one shared XML namespace, and its child elements are written unqualified. Request classes
' pair an authType credential block with a payload class for the operation. Reply classes carry
' either a result object or typed lists, plus an arrayErrores string list. XmlSerializer reads and
' writes all of them through their public properties, each a plain get/set over a private field
' with no checks. Long, Integer and UInteger fields therefore go out as 0 when unset, while
' Nothing strings, objects and arrays are left out of the XML.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g4AFIP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class dummyResponseType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no response element, so callers must test it before
        ''' reading appserver, authserver or dbserver.
        ''' </summary>
        Private responseField As dummyReturnType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property response() As dummyReturnType
            Get
                ' Returns the same instance the serializer filled in. Changes made through it are
                ' visible to every holder of this object.
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class dummyReturnType
        
        ''' <summary>
        ''' Each of these three strings is filled only from a matching element. A missing element
        ''' leaves Nothing, and an empty element gives an empty string, so callers can tell absence
        ''' from blank.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class datosModificarRemitenteComercialResponseType
        
        ''' <summary>
        ''' Long gives these numbers the full 64-bit signed range. Because they are value types, a
        ''' reply without the element leaves 0 rather than Nothing.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Unlike the other Long fields in this class, this one has a companion flag. That makes it
        ''' the one number here whose absence can be told apart from a real 0.
        ''' </summary>
        Private cuitRemitenteComercialAnteriorField As Long
        
        ''' <summary>
        ''' Backing store for the Specified flag. The serializer sets it to True when it reads the
        ''' matching element and checks it before writing that element.
        ''' </summary>
        Private cuitRemitenteComercialAnteriorFieldSpecified As Boolean
        
        Private nombreRemitenteComercialAnteriorField As String
        
        Private cuitRemitenteComercialNuevoField As Long
        
        Private nombreRemitenteComercialNuevoField As String
        
        ''' <summary>
        ''' Public properties in this class are declared in the element order the serializer writes.
        ''' Moving one changes where its element appears in the XML.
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
        ''' XmlIgnore keeps this flag out of the XML itself. By XmlSerializer's Specified naming
        ''' rule it decides whether cuitRemitenteComercialAnterior is written. Example: value 0 with
        ''' the flag False writes nothing, and value 0 with the flag True writes a 0 element. After
        ''' reading a reply, the flag is False when the element was absent, so check it before
        ''' trusting the number.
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
        ''' Left as Nothing when the reply omits the element. No Specified flag is needed because a
        ''' reference type already shows absence.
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
        ''' Has no Specified flag, unlike the earlier CUIT field. A reply missing this element is
        ''' indistinguishable from one carrying 0.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class modificarRemitenteComercialReturnType
        
        ''' <summary>
        ''' Reply shape shared with other reply classes: one result object plus an error list.
        ''' Either or both may be Nothing depending on which elements the reply holds.
        ''' </summary>
        Private datosResponseField As datosModificarRemitenteComercialResponseType
        
        ''' <summary>
        ''' Read from a wrapper element holding repeated error children. The array stays Nothing
        ''' when the wrapper is absent, so test for Nothing before looping.
        ''' </summary>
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
        ''' XmlArray names the wrapper element after the property. XmlArrayItem names each entry
        ''' "error" and marks entries as not nillable, so no xsi:nil entries are written for them.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                ' Hands back the stored array reference itself. Editing its elements alters this
                ' object's contents directly.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class datosModificarRemitenteComercialType
        
        ''' <summary>
        ''' Payload for the change request. Both identifiers are value types, so each is always
        ''' written and goes out as 0 unless the caller sets it.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Always serialized because no Specified flag exists. The caller must assign a real value,
        ''' since an unset field is sent as 0.
        ''' </summary>
        Private cuitRemitenteComercialOIntermediarioField As Long
        
        ''' <summary>
        ''' Kept as a string so the caller supplies the exact text the service expects. Nothing
        ''' omits the element from the request entirely.
        ''' </summary>
        Private remitenteComercialOIntermediarioComoCanjeadorField As String
        
        ''' <summary>
        ''' Same rule as the previous string. Leaving it Nothing drops the element, while an empty
        ''' string sends an empty element.
        ''' </summary>
        Private correspondeRemitenteComercialOIntermediarioProductorField As String
        
        ''' <summary>
        ''' Property order sets element order in the outgoing XML. cartaPorte is written first, then
        ''' ctg, then the CUIT and the two flags.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitenteComercialOIntermediarioComoCanjeador() As String
            Get
                Return Me.remitenteComercialOIntermediarioComoCanjeadorField
            End Get
            Set
                Me.remitenteComercialOIntermediarioComoCanjeadorField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class modificarRemitenteComercialRequestType
        
        ''' <summary>
        ''' Request wrapper: the credential block goes first, then the payload. Both are separate
        ''' objects the caller builds and assigns before sending.
        ''' </summary>
        Private authField As authType
        
        Private datosModificarRemitenteComercialField As datosModificarRemitenteComercialType
        
        ''' <summary>
        ''' A Nothing auth leaves the credential element out entirely, so every request class here
        ''' depends on the caller setting it.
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
        
        ''' <summary>
        ''' Stores a reference, not a copy. Editing the assigned payload after assignment, and
        ''' before serialization, changes what is sent.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class authType
        
        ''' <summary>
        ''' token and sign are sent exactly as stored, with no checks or reformatting in this class.
        ''' Nothing omits the matching element.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' A Long that is always written. If it is never set, the request carries 0 for this
        ''' element.
        ''' </summary>
        Private cuitRepresentadoField As Long
        
        ''' <summary>
        ''' The same authType instance may be assigned to several requests, since each auth property
        ''' holds only a reference.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class CTGConfirmadosAResolverType
        
        ''' <summary>
        ''' Entry type for the confirmed list in CTGsPendientesResolucionReturnType. Each entry
        ''' pairs the two identifiers with one date string.
        ''' </summary>
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' The date stays as raw text from the XML, and nothing here parses it. Callers must
        ''' convert it themselves and handle any format they find.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class CTGOtorgadosAResolverType
        
        ''' <summary>
        ''' Entry type for the granted list. The two numbers default to 0 when absent, and the two
        ''' strings default to Nothing.
        ''' </summary>
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Kept as text and never parsed here, just like the confirmation date in the previous
        ''' entry type.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class CTGRechazadosAResolverType
        
        ''' <summary>
        ''' Entry type for the rejected list. It carries the most fields of the three entry types,
        ''' adding recipient and remarks text.
        ''' </summary>
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        Private fechaRechazoField As String
        
        Private destinoField As String
        
        Private destinatarioField As String
        
        ''' <summary>
        ''' Free text that is kept exactly as received. It is Nothing when the element is absent.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class CTGsPendientesResolucionReturnType
        
        ''' <summary>
        ''' One reply carries three independent typed lists plus errors. Any of them may be Nothing,
        ''' so each needs its own Nothing test before use.
        ''' </summary>
        Private arrayCTGsRechazadosAResolverField() As CTGRechazadosAResolverType
        
        Private arrayCTGsOtorgadosAResolverField() As CTGOtorgadosAResolverType
        
        Private arrayCTGsConfirmadosAResolverField() As CTGConfirmadosAResolverType
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Each entry inside this wrapper is named CTGRechazadosAResolver. Entries under any other
        ''' name are not mapped to this array.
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
        ''' Entry elements here must be named CTGOtorgadosAResolver to land in this array.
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
        ''' Entry elements here must be named CTGConfirmadosAResolver to land in this array.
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
        ''' Uses the same error list pattern as the other reply classes: a wrapper holding repeated
        ''' "error" string entries.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class ctgsPendientesResolucionRequestType
        
        ''' <summary>
        ''' The only request class here whose whole body is the credential block, with no payload
        ''' object.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class datosCambiarDestinoDestinatarioCTGRechazadoType
        
        ''' <summary>
        ''' Payload for the destination change. All seven fields are written in declaration order,
        ''' and every number goes out as 0 if unset.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' A 32-bit Integer, unlike the Long identifiers around it. Values outside the Integer
        ''' range cannot be assigned at all.
        ''' </summary>
        Private codigoLocalidadDestinoField As Integer
        
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
        ''' <summary>
        ''' UInteger holds 0 to 4294967295, so a negative distance cannot be stored. Assigning one
        ''' from a signed value throws OverflowException under VB's default checked conversions.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        ''' <summary>
        ''' Plain text that is sent as is. Nothing omits the element.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class cambiarDestinoDestinatarioCTGRechazadoRequestType
        
        ''' <summary>
        ''' Follows the same auth-then-payload layout as the other request wrappers in this
        ''' namespace.
        ''' </summary>
        Private authField As authType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class datosRegresarAOrigenCTGRechazadoType
        
        ''' <summary>
        ''' Smallest payload here: two identifiers and a distance, all value types and therefore
        ''' always written.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Has the same unsigned range and 0 default as kmARecorrer in the destination change
        ''' payload.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class regresarAOrigenCTGRechazadoRequestType
        
        ''' <summary>
        ''' Pairs the credential block with the return payload. Both must be set, or their elements
        ''' are dropped from the request.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Partial Public Class consultarCTGExcelReturnType
        
        ''' <summary>
        ''' The returned file arrives as one string. Any decoding or saving is left to the caller,
        ''' and it is Nothing if the element is absent.
        ''' </summary>
        Private archivoField As String
        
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
        ''' The caller should check this list alongside archivo, since either may be present without
        ''' the other.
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
    
End Namespace
