' Defines the XML-serializable requests and replies of a web service's CTG operations, plus the
' event-argument classes that return results from its asynchronous calls. Each request type pairs
' an auth object with one payload object, and XmlSerializer writes each as a child element.
' Replies nest a data object beside an arrayErrores list of strings. Optional value-type elements
' are controlled by companion Specified flags, which must be True before serialization for the
' element to be sent. Each completion class keeps the object array from its call and returns the
' first entry, cast to the reply type, through Result, after raising any stored error or
' cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g4AFIP
    
    ''' <summary>
    ''' Request body made of the caller's auth object and a datosConfirmarArribo payload. XmlType
    ''' puts the type in the service namespace, but the Unqualified form on both properties writes
    ''' their child elements with no namespace, so the XML matches only a schema that expects
    ''' unqualified children. Serializable also allows runtime serialization of instances outside
    ''' XmlSerializer. DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") opens the class in code view rather than a designer. The same
    ''' attribute set appears on every data class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class confirmarArriboRequestType
        
        ''' <summary>
        ''' Reference-type backing fields start as Nothing. XmlSerializer leaves a Nothing element
        ''' out instead of writing an empty one, so a request whose auth was never set reaches the
        ''' service with no auth element.
        ''' </summary>
        Private authField As authType
        
        Private datosConfirmarArriboField As datosConfirmarArriboType
        
        ''' <summary>
        ''' Unqualified form writes auth with no namespace prefix or default namespace, even though
        ''' the enclosing type is in the service namespace. Changing the form changes the qualified
        ''' name the receiving side must match.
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
        ''' The payload is serialized as a nested element whose children follow the attributes
        ''' declared on datosConfirmarArriboType.
        ''' </summary>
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
    
    ''' <summary>
    ''' Operation data read from a reply inside operacionCTGReturnType. None of the four members has
    ''' a Specified flag, so an element missing from the reply leaves the field at its default: 0
    ''' for the Long members and Nothing for fechaHora.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Long maps to xs:long. If an instance is ever serialized instead of only read, a
        ''' cartaPorte that was never set is still written as a cartaPorte element with value 0,
        ''' because no flag can suppress it.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' fechaHora is a plain String, so the serializer neither parses nor validates it. The
        ''' reply's text passes through unchanged, and any conversion to a date is left to the
        ''' caller.
        ''' </summary>
        Private fechaHoraField As String
        
        ''' <summary>
        ''' codigoOperacion is a required Long like cartaPorte and ctg. A reply without it reads as
        ''' 0, which cannot be told apart from an explicit 0.
        ''' </summary>
        Private codigoOperacionField As Long
        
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
        Public Property fechaHora() As String
            Get
                Return Me.fechaHoraField
            End Get
            Set
                Me.fechaHoraField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoOperacion() As Long
            Get
                Return Me.codigoOperacionField
            End Get
            Set
                Me.codigoOperacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply type that is the Result of the anular, confirmarArribo, both desviar and rechazar
    ''' completion classes below. Either datosResponse or arrayErrores may be Nothing when its
    ''' element is absent, so callers should check both before using them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class operacionCTGReturnType
        
        ''' <summary>
        ''' Holds the nested operation data. It stays Nothing when the reply has no datosResponse
        ''' element, for example when only errors came back.
        ''' </summary>
        Private datosResponseField As datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Backing array for arrayErrores. It stays Nothing when the reply has no arrayErrores
        ''' wrapper element.
        ''' </summary>
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosResponse() As datosOperacionCTGResponseType
            Get
                Return Me.datosResponseField
            End Get
            Set
                Me.datosResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray makes arrayErrores the wrapper element, and XmlArrayItem names each entry
        ''' error. The XML therefore reads as an arrayErrores element holding one error child per
        ''' message. IsNullable false means entries are never marked with xsi:nil. Example: a reply
        ''' whose wrapper holds two error children deserializes to a two-element String array in
        ''' document order.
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
    ''' Pair of cartaPorte and ctg values used as the datosAnularCTG payload. Both are non-optional
    ''' Longs, so both elements are always serialized, as 0 when the caller never assigned them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosCTGType
        
        ''' <summary>
        ''' Both fields are value types, so an instance can never omit them. Any identifier the
        ''' caller does not fill goes out as 0.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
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
    End Class
    
    ''' <summary>
    ''' Request body pairing auth with a datosCTGType payload under the element name datosAnularCTG.
    ''' It has the same layout as the other request types here, and only the payload element name
    ''' and type differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class anularCTGRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' The payload is written under the element name datosAnularCTG, taken from the property
        ''' name, not under the name of its type.
        ''' </summary>
        Private datosAnularCTGField As datosCTGType
        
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
        Public Property datosAnularCTG() As datosCTGType
            Get
                Return Me.datosAnularCTGField
            End Get
            Set
                Me.datosAnularCTGField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Payload of solicitarCTGDatoPendienteRequestType. cartaPorte is always written. patente and
    ''' turno are written only when not Nothing. cuitTransportista and cantHoras are written only
    ''' when their Specified flags are True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosSolicitarCTGDatoPendienteType
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' cuitTransportista is a value type and cannot be Nothing, so whether it is present
        ''' depends on cuitTransportistaFieldSpecified.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' Starts as False. Assigning cuitTransportista does not change it, so the value is dropped
        ''' from the XML unless the caller also sets cuitTransportistaSpecified to True.
        ''' </summary>
        Private cuitTransportistaFieldSpecified As Boolean
        
        Private cantHorasField As Integer
        
        Private cantHorasFieldSpecified As Boolean
        
        Private patenteField As String
        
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
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer recognizes the
        ''' member-name-plus-Specified pattern, checks the flag when writing cuitTransportista, and
        ''' sets it to True when the element is read. Example: cuitTransportista = 12345 with the
        ''' flag False produces no cuitTransportista element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTransportistaSpecified() As Boolean
            Get
                Return Me.cuitTransportistaFieldSpecified
            End Get
            Set
                Me.cuitTransportistaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' cantHoras is an Integer. With cantHorasSpecified True and a value of 0, the element is
        ''' written with 0, which the service receives differently from an omitted element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantHoras() As Integer
            Get
                Return Me.cantHorasField
            End Get
            Set
                Me.cantHorasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same flag rule as cuitTransportistaSpecified. It must be True both when sending a
        ''' cantHoras value and when the caller reads a reply and needs to know whether the element
        ''' was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantHorasSpecified() As Boolean
            Get
                Return Me.cantHorasFieldSpecified
            End Get
            Set
                Me.cantHorasFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Strings need no Specified flag. Nothing omits the patente element, while an empty string
        ''' writes an empty patente element.
        ''' </summary>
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
    ''' Request body of auth plus a datosSolicitarCTGDatoPendienteType payload. The completion class
    ''' with the matching name returns solicitarCTGReturnType, the same reply type as
    ''' solicitarCTGInicial.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class solicitarCTGDatoPendienteRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' The nested payload's optional members follow their own Specified flags. Setting this
        ''' property does not set those flags.
        ''' </summary>
        Private datosSolicitarCTGDatoPendienteField As datosSolicitarCTGDatoPendienteType
        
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
        Public Property datosSolicitarCTGDatoPendiente() As datosSolicitarCTGDatoPendienteType
            Get
                Return Me.datosSolicitarCTGDatoPendienteField
            End Get
            Set
                Me.datosSolicitarCTGDatoPendienteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One tipo and descripcion pair. Instances arrive as the control items of
    ''' datosSolicitarCTGResponseType.arrayControles, and either string is Nothing when its element
    ''' is missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class controlType
        
        Private tipoField As String
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply data nested inside datosSolicitarCTGResponseType. The three fecha members are passed
    ''' through as unparsed text, and tarifaReferencia is the only member whose presence is tracked
    ''' by a flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosSolicitarCTGType
        
        ''' <summary>
        ''' Required Long. A reply without a ctg element leaves it at 0.
        ''' </summary>
        Private ctgField As Long
        
        Private fechaEmisionField As String
        
        ''' <summary>
        ''' fechaVigenciaDesde and fechaVigenciaHasta are unparsed strings, so comparing or ordering
        ''' them as dates requires the caller to convert them first.
        ''' </summary>
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        ''' <summary>
        ''' Decimal maps to xs:decimal, which keeps the reply's exact decimal amount without binary
        ''' floating-point rounding.
        ''' </summary>
        Private tarifaReferenciaField As Decimal
        
        ''' <summary>
        ''' When reading, this flag becomes True only if the reply contains a tarifaReferencia
        ''' element. That is how a caller distinguishes an absent tariff from a tariff of 0.
        ''' </summary>
        Private tarifaReferenciaFieldSpecified As Boolean
        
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
        Public Property fechaEmision() As String
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVigenciaDesde() As String
            Get
                Return Me.fechaVigenciaDesdeField
            End Get
            Set
                Me.fechaVigenciaDesdeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVigenciaHasta() As String
            Get
                Return Me.fechaVigenciaHastaField
            End Get
            Set
                Me.fechaVigenciaHastaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tarifaReferencia() As Decimal
            Get
                Return Me.tarifaReferenciaField
            End Get
            Set
                Me.tarifaReferenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check this flag before using tarifaReferencia. If it is False, the Decimal property
        ''' still returns 0, which is only the field's default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tarifaReferenciaSpecified() As Boolean
            Get
                Return Me.tarifaReferenciaFieldSpecified
            End Get
            Set
                Me.tarifaReferenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Middle layer of the solicitar reply. solicitarCTGReturnType.datosSolicitarCTGResponse holds
    ''' this object, which carries cartaPorte, the datosSolicitarCTG data and a list of controls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosSolicitarCTGResponseType
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Nothing when the reply has no datosSolicitarCTG element, so reading its ctg requires a
        ''' null check first.
        ''' </summary>
        Private datosSolicitarCTGField As datosSolicitarCTGType
        
        Private arrayControlesField() As controlType
        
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
        Public Property datosSolicitarCTG() As datosSolicitarCTGType
            Get
                Return Me.datosSolicitarCTGField
            End Get
            Set
                Me.datosSolicitarCTGField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an arrayControles wrapper containing control elements, each deserialized
        ''' into a new controlType. If the wrapper is absent, the property stays Nothing, so check
        ''' for Nothing before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("control", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayControles() As controlType()
            Get
                Return Me.arrayControlesField
            End Get
            Set
                Me.arrayControlesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Top-level reply for solicitarCTGInicial and solicitarCTGDatoPendiente, according to the
    ''' Result types of their completion classes. It adds an observacion string to the
    ''' data-plus-errors layout of operacionCTGReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class solicitarCTGReturnType
        
        ''' <summary>
        ''' Free-text string passed through unchanged. It is Nothing when the reply has no
        ''' observacion element.
        ''' </summary>
        Private observacionField As String
        
        ''' <summary>
        ''' Entry point to the nested reply data. It is Nothing when the reply carries only errors
        ''' or observacion.
        ''' </summary>
        Private datosSolicitarCTGResponseField As datosSolicitarCTGResponseType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosSolicitarCTGResponse() As datosSolicitarCTGResponseType
            Get
                Return Me.datosSolicitarCTGResponseField
            End Get
            Set
                Me.datosSolicitarCTGResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper and error-item layout as operacionCTGReturnType.arrayErrores, so code that
        ''' reads errors from one reply type also fits this one.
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
    ''' Largest payload in this set, with members in three serialization groups. cartaPorte,
    ''' codigoEspecie, cuitDestino, cuitDestinatario, both codigoLocalidad members, pesoNeto and
    ''' kmARecorrer have no flag and are always written. cuitCanjeador, cuitTransportista, cantHoras
    ''' and cuitCorredor are written only when their Specified flag is True. The String members are
    ''' written only when not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class datosSolicitarCTGInicialType
        
        Private cartaPorteField As Long
        
        Private codigoEspecieField As Integer
        
        ''' <summary>
        ''' Optional Long. Its presence is set by cuitCanjeadorFieldSpecified, not by its value.
        ''' </summary>
        Private cuitCanjeadorField As Long
        
        Private cuitCanjeadorFieldSpecified As Boolean
        
        ''' <summary>
        ''' remitenteComercialComoCanjeador and remitenteComercialcomoProductor differ in the
        ''' capitalization of como. XML names are case-sensitive, so each property must keep its
        ''' exact spelling to match its element.
        ''' </summary>
        Private remitenteComercialComoCanjeadorField As String
        
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
        Private codigoLocalidadOrigenField As Integer
        
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' codigoCosecha is a String, not a number, so leading zeros or separators in the value
        ''' survive serialization.
        ''' </summary>
        Private codigoCosechaField As String
        
        ''' <summary>
        ''' Always written. A pesoNeto that was never assigned goes out as 0.
        ''' </summary>
        Private pesoNetoField As Long
        
        Private cuitTransportistaField As Long
        
        Private cuitTransportistaFieldSpecified As Boolean
        
        Private cantHorasField As Integer
        
        Private cantHorasFieldSpecified As Boolean
        
        Private patenteField As String
        
        ''' <summary>
        ''' UInteger maps to xs:unsignedInt, so the type rules out negative values and caps the
        ''' value at 4294967295. It has no Specified flag, so it is always sent, as 0 when unset.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        Private cuitCorredorField As Long
        
        ''' <summary>
        ''' Starts as False like the other flags in this class and must be set explicitly. Example:
        ''' cuitCorredor = 5 with the flag left False sends no cuitCorredor element.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean
        
        Private remitenteComercialcomoProductorField As String
        
        Private turnoField As String
        
        ''' <summary>
        ''' The two optional patente members are omitted only when they are Nothing. An empty string
        ''' still produces an empty element, so leave unused ones as Nothing.
        ''' </summary>
        Private patenteOpcionalUnoField As String
        
        Private patenteOpcionalDosField As String
        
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
        Public Property codigoEspecie() As Integer
            Get
                Return Me.codigoEspecieField
            End Get
            Set
                Me.codigoEspecieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCanjeador() As Long
            Get
                Return Me.cuitCanjeadorField
            End Get
            Set
                Me.cuitCanjeadorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCanjeadorSpecified() As Boolean
            Get
                Return Me.cuitCanjeadorFieldSpecified
            End Get
            Set
                Me.cuitCanjeadorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitenteComercialComoCanjeador() As String
            Get
                Return Me.remitenteComercialComoCanjeadorField
            End Get
            Set
                Me.remitenteComercialComoCanjeadorField = value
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
        Public Property codigoLocalidadOrigen() As Integer
            Get
                Return Me.codigoLocalidadOrigenField
            End Get
            Set
                Me.codigoLocalidadOrigenField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTransportistaSpecified() As Boolean
            Get
                Return Me.cuitTransportistaFieldSpecified
            End Get
            Set
                Me.cuitTransportistaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantHoras() As Integer
            Get
                Return Me.cantHorasField
            End Get
            Set
                Me.cantHorasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantHorasSpecified() As Boolean
            Get
                Return Me.cantHorasFieldSpecified
            End Get
            Set
                Me.cantHorasFieldSpecified = value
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
        Public Property kmARecorrer() As UInteger
            Get
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitenteComercialcomoProductor() As String
            Get
                Return Me.remitenteComercialcomoProductorField
            End Get
            Set
                Me.remitenteComercialcomoProductorField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patenteOpcionalUno() As String
            Get
                Return Me.patenteOpcionalUnoField
            End Get
            Set
                Me.patenteOpcionalUnoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patenteOpcionalDos() As String
            Get
                Return Me.patenteOpcionalDosField
            End Get
            Set
                Me.patenteOpcionalDosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request body for solicitarCTGInicial: auth plus a datosSolicitarCTGInicialType, both written
    ''' as unqualified child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class solicitarCTGInicialRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' The nested payload's Specified flags and Nothing strings decide which of its many
        ''' elements are actually sent.
        ''' </summary>
        Private datosSolicitarCTGInicialField As datosSolicitarCTGInicialType
        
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
        Public Property datosSolicitarCTGInicial() As datosSolicitarCTGInicialType
            Get
                Return Me.datosSolicitarCTGInicialField
            End Get
            Set
                Me.datosSolicitarCTGInicialField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Returns the outcome of an asynchronous dummy call. The AsyncCompletedEventArgs base class
    ''' stores the error, the cancellation flag and the user state, and this class adds only the raw
    ''' results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the call. Result reads index 0, which holds the operation's reply
        ''' object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly. The base constructor records
        ''' exception, cancelled and userState, which RaiseExceptionIfNecessary reads later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As dummyResponseType
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Result
                ' therefore returns a value only after success. Check Error and Cancelled first to
                ' avoid the throw.
                Me.RaiseExceptionIfNecessary
                ' CType converts the first results entry to dummyResponseType. An entry of another
                ' runtime type fails with InvalidCastException, and a Nothing entry is returned as
                ' Nothing.
                Return CType(Me.results(0),dummyResponseType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as dummyCompletedEventArgs, with Result typed as solicitarCTGReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class solicitarCTGInicialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                ' The error and cancellation check runs on every read of Result, so a failed call
                ' throws each time the property is read.
                Me.RaiseExceptionIfNecessary
                ' Example: after a successful call, results(0) holds the solicitarCTGReturnType
                ' read from the reply. Result returns that object, and a handler then checks its
                ' arrayErrores before using datosSolicitarCTGResponse.
                Return CType(Me.results(0),solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for solicitarCTGDatoPendiente. Result has the same type as in
    ''' solicitarCTGInicialCompletedEventArgs, so one handler routine can process replies from both
    ''' operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class solicitarCTGDatoPendienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts results(0) to solicitarCTGReturnType only after the base-class error and
                ' cancellation check passes.
                Return CType(Me.results(0),solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for anularCTG. Result is typed operacionCTGReturnType, the reply layout
    ''' shared with the confirmarArribo, desviar and rechazar completion classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class anularCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                ' A failed or cancelled anular call throws here instead of returning a partial
                ' reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for confirmarArribo, built on the same results-array and error-check
    ''' pattern as the other completion classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmarArriboCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' The reply is an operacionCTGReturnType, so the outcome is read from
                ' datosResponse and arrayErrores.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for desviarCTGAOtroEstablecimiento. Its Result type matches that of
    ''' desviarCTGAOtroDestinoCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class desviarCTGAOtroEstablecimientoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns results(0) cast to operacionCTGReturnType after the check raises any
                ' stored error or cancellation.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for desviarCTGAOtroDestino, following the same pattern as the other
    ''' completion classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class desviarCTGAOtroDestinoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast of results(0) to operacionCTGReturnType. The cast succeeds only if the call
                ' placed an object of that type, or Nothing, in the first slot.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for rechazarCTG, using the shared operacionCTGReturnType reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rechazarCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                ' Reading Result on a cancelled rechazar call throws InvalidOperationException.
                ' Check Cancelled first where cancellation is expected.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for confirmarDefinitivo. Unlike most operations here, its Result is
    ''' typed confirmarDefinitivoReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmarDefinitivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As confirmarDefinitivoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts results(0) to confirmarDefinitivoReturnType after the same error and
                ' cancellation check as the other Result properties.
                Return CType(Me.results(0),confirmarDefinitivoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for consultarCTG, returning the reply typed as consultarCTGReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarCTGReturnType
            Get
                ' Throws the stored error or cancellation before any cast is attempted, so a
                ' failed call never reaches the conversion below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGReturnType)
            End Get
        End Property
    End Class
    
End Namespace
