' Defines the data classes that XmlSerializer converts to and from the XML bodies of the CTG
' service operations. Request types pair an authType element with an operation-specific data
' object, and return types pair result records with an arrayErrores list of strings. A caller
' fills a request object graph, that graph is serialized into the outgoing message, and the reply
' is deserialized into the matching return type, whose arrays and nested objects can be Nothing
' and must be checked before use. Each class is only private backing fields behind get/set
' properties with no validation, so whatever is assigned is written as is. Optional numbers follow
' the serializer's Specified convention: such a Long is written only when its paired Boolean is
' True.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIPTest
    
    ''' <summary>
    ''' Container for two independent arrays: the detalleConsultaCTGActivo records and the error
    ''' strings. Either, both or neither may be present after deserialization, so a caller cannot
    ''' treat a non-Nothing arrayErrores as meaning the records are absent. XmlType places this type
    ''' in the service namespace shared by every class here. Serializable also allows runtime
    ''' serialization, and DebuggerStepThrough makes the debugger step over the accessors.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCTGActivosPorPatenteReturnType
        
        ''' <summary>
        ''' Stays Nothing until assigned or until the deserializer meets the wrapper element in the
        ''' reply.
        ''' </summary>
        Private arrayConsultarCTGActivosPorPatenteResponseField() As detalleConsultaCTGActivoType
        
        ''' <summary>
        ''' Each array element holds one error text, unparsed.
        ''' </summary>
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' XmlArray writes a wrapper element named after the property, with unqualified form so the
        ''' children carry no namespace, and each entry becomes a detalleConsultaCTGActivo element.
        ''' Because IsNullable is False, Nothing entries are skipped rather than written as nil
        ''' elements, so an array of three with one Nothing yields two items. A Nothing array omits
        ''' the wrapper entirely, while an empty array writes an empty one.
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
        ''' Errors travel as repeated error elements inside an arrayErrores wrapper. Test for both
        ''' Nothing and zero length before reading entries, since either can represent no errors
        ''' depending on whether the wrapper appeared.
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
    ''' Request with two members written in declaration order: the auth element first, then patente.
    ''' Keep the property order, because the serializer follows member order and a reordered element
    ''' sequence changes the message.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCTGActivosPorPatenteRequestType
        
        ''' <summary>
        ''' The authType graph is serialized as a nested element and omitted when Nothing.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Sent verbatim with no trimming or case change. Nothing drops the patente element, while
        ''' an empty string sends an empty one.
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
    ''' One record of the rejected list in which every member is a String. Values such as ctg and
    ''' cartaPorte keep the exact XML text with no numeric parsing, unlike the Long-typed members of
    ''' other classes here, and a missing element leaves its property Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class detalleConsultaCTGRechazadoType
        
        Private ctgField As String
        
        Private cartaPorteField As String
        
        ''' <summary>
        ''' Kept as text, so whatever date format the reply uses passes through untouched; parse it
        ''' where it is used.
        ''' </summary>
        Private fechaRechazoField As String
        
        Private destinoField As String
        
        Private destinatarioField As String
        
        ''' <summary>
        ''' Free text; XML escaping is undone on read, so the string holds the plain characters.
        ''' </summary>
        Private observacionesField As String
        
        ''' <summary>
        ''' No element name is given, so the wire name is the property name; renaming the property
        ''' changes the expected element and the value would silently stop being read.
        ''' </summary>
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
    ''' Same two-array shape as consultarCTGActivosPorPatenteReturnType, but its items use
    ''' detalleConsultaCTGRechazadoType and a different item element name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCTGRechazadosReturnType
        
        ''' <summary>
        ''' Entries appear in the order the item elements occur in the reply.
        ''' </summary>
        Private arrayConsultarCTGRechazadosField() As detalleConsultaCTGRechazadoType
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' The item name detalleConsultaCTGRechazado must match the reply's child elements exactly.
        ''' Children with any other name inside the wrapper are not added to the array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGRechazado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayConsultarCTGRechazados() As detalleConsultaCTGRechazadoType()
            Get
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
    ''' The request's only member is auth, so the serialized body carries no filter values of its
    ''' own.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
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
    ''' One row of the consultarCTG results. It is mostly text, with one Boolean that has no
    ''' Specified companion.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosConsultarCTGType
        
        ''' <summary>
        ''' Text, not a DateTime, so no culture or format conversion happens on either read or
        ''' write.
        ''' </summary>
        Private fechaSolicitudField As String
        
        Private ctgField As String
        
        Private cartaPorteField As String
        
        Private estadoField As String
        
        ''' <summary>
        ''' Defaults to False, which is also what remains when the reply omits the element, so
        ''' absent and false cannot be told apart.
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
        ''' Always written on output because no Specified flag exists. On input the text true,
        ''' false, 1 or 0 is accepted, and any other text makes deserialization throw.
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
    ''' Result holding three separately optional parts: a consultarCTGDatos element of the same type
    ''' used as the request filter, the arrayDatosConsultarCTG rows, and arrayErrores. After
    ''' deserialization any combination of them may be Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCTGReturnType
        
        ''' <summary>
        ''' Single nested object, not an array.
        ''' </summary>
        Private consultarCTGDatosField As consultarCTGDatosType
        
        ''' <summary>
        ''' One datosConsultarCTGType per datosConsultarCTG element found inside the wrapper.
        ''' </summary>
        Private arrayDatosConsultarCTGField() As datosConsultarCTGType
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Its numeric members depend on their Specified flags, which the deserializer sets to True
        ''' only for elements actually present in the reply.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property consultarCTGDatos() As consultarCTGDatosType
            Get
                Return Me.consultarCTGDatosField
            End Get
            Set
                Me.consultarCTGDatosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The wrapper is named arrayDatosConsultarCTG and each child is datosConsultarCTG. Check
        ''' the property for Nothing before iterating.
        ''' </summary>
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
    ''' Query filter where every member is optional. Strings are left out when Nothing, and each
    ''' Long is paired with an XmlIgnore'd Boolean that the serializer finds by the name of the
    ''' member plus Specified. For example, setting ctg = 12345 and ctgSpecified = True on a new
    ''' instance writes only a ctg element. Setting ctg = 12345 without the flag writes nothing for
    ''' ctg at all.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCTGDatosType
        
        ''' <summary>
        ''' Defaults to 0. Because 0 is sent only when ctgSpecified is True, an unset value and a
        ''' deliberate 0 stay distinguishable.
        ''' </summary>
        Private ctgField As Long
        
        ''' <summary>
        ''' Backing for ctgSpecified. The serializer matches on the property name, so the property
        ''' must remain ctg followed by Specified for the pairing to work.
        ''' </summary>
        Private ctgFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long, written as plain decimal digits.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private cartaPorteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional text filter, omitted when Nothing.
        ''' </summary>
        Private patenteField As String
        
        ''' <summary>
        ''' The range bounds are plain strings. Nothing ties Desde to Hasta, so an inverted or
        ''' half-open range is sent exactly as given.
        ''' </summary>
        Private fechaEmisionDesdeField As String
        
        Private fechaEmisionHastaField As String
        
        ''' <summary>
        ''' Long, so values beyond the Int32 range fit.
        ''' </summary>
        Private cuitSolicitanteField As Long
        
        Private cuitSolicitanteFieldSpecified As Boolean
        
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
        ''' XmlIgnore keeps the flag itself out of the XML. On deserialization it is set to True
        ''' when a ctg element is read and stays False otherwise.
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
        
        ''' <summary>
        ''' Clearing this after cartaPorte was set drops cartaPorte from the next serialization
        ''' without resetting the stored number.
        ''' </summary>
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
        ''' Set this to True together with cuitSolicitante, or the value is silently left out of the
        ''' request.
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
        ''' Setting this True while cuitDestino is still 0 sends a literal 0 element instead of
        ''' omitting it.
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
    ''' Pairs auth with the consultarCTGDatos filter. If consultarCTGDatos is Nothing the element is
    ''' omitted. An instance with no flags set and no strings assigned produces an empty
    ''' consultarCTGDatos element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCTGRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' The same instance can be shared with other code, since assignment stores the reference
        ''' rather than a copy.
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
    ''' ctg and cartaPorte are Long with no Specified companions. An absent element therefore leaves
    ''' 0 after deserialization, indistinguishable from a returned 0. Element text that is not a
    ''' valid Int64 makes deserialization throw instead of yielding 0.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosConfirmarDefinitivoResponseType
        
        ''' <summary>
        ''' Declared before cartaPorte, the reverse of the request type's order; each class keeps
        ''' its own sequence.
        ''' </summary>
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Timestamp kept as text.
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
    ''' Result with a free-text detalle, one nested datosResponse object and arrayErrores. Each is
    ''' read independently and may be Nothing when its element is missing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class confirmarDefinitivoReturnType
        
        ''' <summary>
        ''' Plain text with no structure imposed by this class.
        ''' </summary>
        Private detalleField As String
        
        ''' <summary>
        ''' Nothing unless a datosResponse element is present; its numeric members then default to 0
        ''' for any missing child.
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
    ''' Input mixing required and optional numbers. cartaPorte and ctg are always written, even as 0
    ''' if never assigned, whereas especie and pesoNeto are written only when their Specified flags
    ''' are True, and codigoCosecha only when it is not Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosConfirmarDefinitivoType
        
        ''' <summary>
        ''' Declared before ctg, and the serializer emits elements in member order. Moving
        ''' properties changes the element sequence the service receives.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        Private especieField As Long
        
        Private especieFieldSpecified As Boolean
        
        ''' <summary>
        ''' Text, so leading zeros or letters in the code are preserved exactly.
        ''' </summary>
        Private codigoCosechaField As String
        
        ''' <summary>
        ''' Example: assigning cartaPorte = 100, ctg = 200 and pesoNeto = 30000 without setting
        ''' pesoNetoSpecified sends cartaPorte 100 and ctg 200 with no pesoNeto element.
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
        
        ''' <summary>
        ''' The serializer looks up this exact name, so renaming especie means renaming this
        ''' property too, or the flag stops controlling the element.
        ''' </summary>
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
    ''' Request pairing auth with datosConfirmarDefinitivo. The nested object is written as a single
    ''' element and left out entirely when Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class confirmarDefinitivoRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Reference to a caller-built object; later changes to it before serialization are
        ''' reflected in the sent XML.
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
    ''' Rejection data with two always-written Long identifiers and a motivoRechazo string. Having
    ''' no Specified flags, unassigned numbers go out as 0, and a Nothing motivoRechazo drops that
    ''' element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosRechazarCTGType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Characters like &lt; and &amp; are escaped by the XML writer, so the reason can be
        ''' assigned without manual encoding.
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
    ''' Same auth-plus-payload shape as the other request types, with datosRechazarCTG as the
    ''' payload.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class rechazarCTGRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Omitted from the XML when Nothing, leaving only auth in the body.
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
    ''' Shares datosDesviarCTGType with desviarCTGAOtroEstablecimientoRequestType and differs only
    ''' in its third member.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class desviarCTGAOtroDestinoRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' The same datosDesviarCTGType instance can be placed in either desviar request type.
        ''' </summary>
        Private datosDesviarCTGField As datosDesviarCTGType
        
        ''' <summary>
        ''' Written after datosDesviarCTG with no Specified flag, so leaving it unset sends 0.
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
    ''' Diversion data used by both desviar request types. All four members are value types without
    ''' Specified flags, so each is always written.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosDesviarCTGType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Integer, unlike the Long identifiers beside it, so it holds values only up to
        ''' 2147483647.
        ''' </summary>
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' UInteger maps to the XML unsignedInt type, with range 0 to 4294967295. Converting a
        ''' negative Integer into it throws an OverflowException under the default overflow
        ''' checking.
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
    ''' Counterpart of the destino variant: the same auth and datosDesviarCTG elements followed by
    ''' an establecimiento Long, which is always written and defaults to 0.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class desviarCTGAOtroEstablecimientoRequestType
        
        Private authField As authType
        
        Private datosDesviarCTGField As datosDesviarCTGType
        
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
    ''' Arrival data in which five Long members are always written, consumoPropio is left out when
    ''' Nothing, and only establecimiento is optional through establecimientoSpecified.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosConfirmarArriboType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Long like the other identifiers here, written as digits with no check-digit validation
        ''' in this class.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        Private cuitChoferField As Long
        
        ''' <summary>
        ''' Long, so large weights fit without overflow.
        ''' </summary>
        Private cantKilosCartaPorteField As Long
        
        ''' <summary>
        ''' Free text rather than a Boolean; whatever string is assigned is sent unchanged.
        ''' </summary>
        Private consumoPropioField As String
        
        ''' <summary>
        ''' Example: establecimiento = 42 with establecimientoSpecified = True writes 42. With the
        ''' flag False the element is omitted and the 42 stays only in memory.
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
        ''' Ignored as an element itself; it governs establecimiento only because its name is
        ''' establecimiento followed by Specified.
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
    
    ''' <summary>
    ''' Request for confirmarArribo, built like the other request classes: auth first, then
    ''' datosConfirmarArribo.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class confirmarArriboRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' When Nothing the request carries only auth; no default arrival data is created.
        ''' </summary>
        Private datosConfirmarArriboField As datosConfirmarArriboType
        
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
        Public Property datosConfirmarArribo() As datosConfirmarArriboType
            Get
                Return Me.datosConfirmarArriboField
            End Get
            Set
                Me.datosConfirmarArriboField = value
            End Set
        End Property
    End Class
    
End Namespace
