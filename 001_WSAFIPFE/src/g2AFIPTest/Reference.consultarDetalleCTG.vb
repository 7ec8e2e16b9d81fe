' Maps the request and reply messages of a family of CTG queries to classes that XmlSerializer
' reads and writes, with request and return types paired by name and small item types for catalog
' entries. Each request carries an auth element and, where a single CTG is queried, a ctg number.
' Each return type pairs its payload with an arrayErrores list, so a caller has to look at both
' after every call. No accessor validates or converts anything, so optionality and ranges come
' only from the declared .NET types, the serialization attributes and the Specified flags.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarDetalleCTGDatosReturnType
        
        ''' <summary>
        ''' Long with no Specified flag, so the element is always written and a reply that omits it
        ''' deserializes as 0; a CTG number of 0 therefore cannot be told apart from a missing one.
        ''' </summary>
        Private ctgField As Long
        
        ''' <summary>
        ''' Reference-typed fields like this stay Nothing when the reply lacks the element, and a
        ''' Nothing value is left out entirely when the object is serialized.
        ''' </summary>
        Private solicitanteField As String
        
        ''' <summary>
        ''' Numeric here but carried as a String in detalleConsultaCTGActivoType, so moving a value
        ''' between the two shapes needs an explicit parse or ToString.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Kept as the raw element text; nothing here restricts it to a fixed set of states, so
        ''' code that switches on it must handle values it does not expect.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' Dates are held as the text the service sent, with no parsing into DateTime, so the
        ''' format is whatever arrives on the wire and callers must parse it themselves.
        ''' </summary>
        Private fechaEmisionField As String
        
        ''' <summary>
        ''' Compare the validity window only after parsing both ends; comparing the raw strings
        ''' orders them by characters, which gives the right answer only if both share one fixed,
        ''' zero-padded format.
        ''' </summary>
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        ''' <summary>
        ''' Tax-id fields are Strings, so the text is kept exactly as sent, including any leading
        ''' zeros that a numeric type would drop.
        ''' </summary>
        Private cuitCanjeadorField As String
        
        Private canjeadorComoRemitenteComercialField As String
        
        Private especieField As String
        
        Private cuitDestinoField As String
        
        Private cuitDestinatarioField As String
        
        ''' <summary>
        ''' Optional in the schema: its value is meaningful only when establecimientoFieldSpecified
        ''' is True, because a missing element leaves this at 0.
        ''' </summary>
        Private establecimientoField As Long
        
        ''' <summary>
        ''' Paired by naming convention with establecimiento; XmlSerializer sets it True when the
        ''' element is read and writes the element only while it is True.
        ''' </summary>
        Private establecimientoFieldSpecified As Boolean
        
        Private localidadOrigenField As String
        
        Private localidadDestinoField As String
        
        Private cosechaField As String
        
        Private cuitTransportistaField As String
        
        Private detalleField As String
        
        ''' <summary>
        ''' Integer with no Specified flag, so 0 is what an absent element yields and also what an
        ''' unset one sends.
        ''' </summary>
        Private cantidadHorasField As Integer
        
        Private patenteVehiculoField As String
        
        ''' <summary>
        ''' Long leaves ample headroom for any weight value, but like the other plain numerics a
        ''' missing element reads as 0.
        ''' </summary>
        Private pesoNetoCargaField As Long
        
        ''' <summary>
        ''' UInteger maps to an unsigned schema integer: a negative value or one above 4294967295 in
        ''' a reply makes deserialization throw instead of being clamped.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        ''' <summary>
        ''' Decimal keeps the rate exact in base ten, avoiding the rounding a Double would add; read
        ''' it only when tarifaReferenciaFieldSpecified is True.
        ''' </summary>
        Private tarifaReferenciaField As Decimal
        
        ''' <summary>
        ''' Presence flag for tarifaReferencia, handled by the serializer exactly as the
        ''' establecimiento flag is.
        ''' </summary>
        Private tarifaReferenciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as received; an empty or missing element is not distinguished from anything else
        ''' beyond Nothing versus text.
        ''' </summary>
        Private fechaHoraConfirmacionDefinitivaField As String
        
        Private cuitCorredorField As String
        
        ''' <summary>
        ''' The irregular casing is part of the element name the serializer matches, so renaming the
        ''' property without an XmlElement name override would stop it binding to the reply.
        ''' </summary>
        Private remitenteComercialcomoProductorField As String
        
        Private ctcCodigoField As String
        
        ''' <summary>
        ''' Unqualified form means the child element is written and read with no namespace, even
        ''' though the enclosing type belongs to the service namespace; changing Form would make
        ''' existing replies fail to bind to this property.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property solicitante() As String
            Get
                Return Me.solicitanteField
            End Get
            Set
                Me.solicitanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Property names double as element names because no ElementName is given, so they are
        ''' case-sensitive wire contracts and must match the schema exactly.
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
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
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
        Public Property cuitCanjeador() As String
            Get
                Return Me.cuitCanjeadorField
            End Get
            Set
                Me.cuitCanjeadorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property canjeadorComoRemitenteComercial() As String
            Get
                Return Me.canjeadorComoRemitenteComercialField
            End Get
            Set
                Me.canjeadorComoRemitenteComercialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property especie() As String
            Get
                Return Me.especieField
            End Get
            Set
                Me.especieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestino() As String
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestinatario() As String
            Get
                Return Me.cuitDestinatarioField
            End Get
            Set
                Me.cuitDestinatarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading this alone is not enough: when establecimientoSpecified is False the 0 returned
        ''' here means the element was absent, not that the value is zero.
        ''' </summary>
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
        ''' XmlIgnore keeps the flag itself off the wire; the serializer consults it only through
        ''' the Specified naming convention.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property establecimientoSpecified() As Boolean
            Get
                ' Example: a reply containing an establecimiento element with text 42 leaves
                ' establecimiento at 42 and this at True; a reply without the element leaves 0 and
                ' False.
                Return Me.establecimientoFieldSpecified
            End Get
            Set
                ' When building an instance to serialize, set this to True after assigning
                ' establecimiento, or the value is silently dropped from the output.
                Me.establecimientoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadOrigen() As String
            Get
                Return Me.localidadOrigenField
            End Get
            Set
                Me.localidadOrigenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadDestino() As String
            Get
                Return Me.localidadDestinoField
            End Get
            Set
                Me.localidadDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cosecha() As String
            Get
                Return Me.cosechaField
            End Get
            Set
                Me.cosechaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As String
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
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
        Public Property cantidadHoras() As Integer
            Get
                Return Me.cantidadHorasField
            End Get
            Set
                Me.cantidadHorasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patenteVehiculo() As String
            Get
                Return Me.patenteVehiculoField
            End Get
            Set
                Me.patenteVehiculoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoCarga() As Long
            Get
                Return Me.pesoNetoCargaField
            End Get
            Set
                Me.pesoNetoCargaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Element text such as -5 cannot be stored in UInteger, so the whole reply fails to
        ''' deserialize rather than just this field.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kmARecorrer() As UInteger
            Get
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal text is read in a culture-invariant way by XmlSerializer, so a point is the
        ''' decimal separator regardless of the machine's regional settings.
        ''' </summary>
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
        ''' Hidden from serialization for the same reason as establecimientoSpecified; only its
        ''' naming ties it to tarifaReferencia.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tarifaReferenciaSpecified() As Boolean
            Get
                Return Me.tarifaReferenciaFieldSpecified
            End Get
            Set
                ' Example: assigning tarifaReferencia = 12.5 with this left False serializes no
                ' tarifaReferencia element at all; set both to send it.
                Me.tarifaReferenciaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHoraConfirmacionDefinitiva() As String
            Get
                Return Me.fechaHoraConfirmacionDefinitivaField
            End Get
            Set
                Me.fechaHoraConfirmacionDefinitivaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCorredor() As String
            Get
                Return Me.cuitCorredorField
            End Get
            Set
                Me.cuitCorredorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other flag-like fields here, this is a String and not a Boolean, so its allowed
        ''' values are whatever text the service uses.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitenteComercialcomoProductor() As String
            Get
                Return Me.remitenteComercialcomoProductorField
            End Get
            Set
                Me.remitenteComercialcomoProductorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last element of the detail record; element order on output follows declaration order, so
        ''' reordering properties changes the XML written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctcCodigo() As String
            Get
                Return Me.ctcCodigoField
            End Get
            Set
                Me.ctcCodigoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarDetalleCTGReturnType
        
        ''' <summary>
        ''' Nothing when the reply carries no detail element, which can happen alongside a filled
        ''' arrayErrores; check for Nothing before reading any of its properties.
        ''' </summary>
        Private consultarDetalleCTGDatosField As consultarDetalleCTGDatosReturnType
        
        ''' <summary>
        ''' Error messages returned alongside the payload; left as Nothing when the reply has no
        ''' arrayErrores wrapper element.
        ''' </summary>
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Nested type, so the detail record is read as a child element whose own children follow
        ''' the rules of consultarDetalleCTGDatosReturnType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property consultarDetalleCTGDatos() As consultarDetalleCTGDatosReturnType
            Get
                Return Me.consultarDetalleCTGDatosField
            End Get
            Set
                Me.consultarDetalleCTGDatosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray names the wrapper element after the property and XmlArrayItem names each entry,
        ''' so the wire shape is an arrayErrores element holding error children; IsNullable False
        ''' means Nothing entries are skipped and never written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                ' Callers should test for Nothing before using Length or looping, because an
                ' absent wrapper leaves this unset.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarDetalleCTGRequestType
        
        ''' <summary>
        ''' authType's own mapping decides the child content; if left Nothing the auth element is
        ''' omitted from the request.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Always written, so an instance sent without assigning ctg asks for CTG number 0.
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
        ''' Shares the Long type with the ctg returned in the detail record, so a number read there
        ''' can be passed back here unchanged.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class especieType
        
        ''' <summary>
        ''' Integer code; a non-numeric code in a reply would fail deserialization, unlike
        ''' cosechaType whose code is a String.
        ''' </summary>
        Private codigoField As Integer
        
        ''' <summary>
        ''' Human-readable label paired with codigo; nothing enforces that either is unique within a
        ''' list.
        ''' </summary>
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarEspeciesReturnType
        
        ''' <summary>
        ''' Filled from especie child elements of the arrayEspecies wrapper; Nothing if the wrapper
        ''' is absent.
        ''' </summary>
        Private arrayEspeciesField() As especieType
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' The item name especie must match the child element name in the reply, or the entries are
        ''' ignored and the array comes back without them.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("especie", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayEspecies() As especieType()
            Get
                Return Me.arrayEspeciesField
            End Get
            Set
                Me.arrayEspeciesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                ' Same error-list shape as in every other return type, so shared error-handling
                ' code can read arrayErrores from any of them.
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarEspeciesRequestType
        
        ''' <summary>
        ''' The catalog requests carry nothing but credentials, so this element is the entire
        ''' request content.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class localidadType
        
        ''' <summary>
        ''' Same code-and-description shape as especieType, but a separate type, so the two are not
        ''' interchangeable in code.
        ''' </summary>
        Private codigoField As Integer
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarLocalidadesPorProvinciaReturnType
        
        ''' <summary>
        ''' Entries come from localidad children of the arrayLocalidades wrapper; order matches the
        ''' order in the reply.
        ''' </summary>
        Private arrayLocalidadesField() As localidadType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("localidad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayLocalidades() As localidadType()
            Get
                Return Me.arrayLocalidadesField
            End Get
            Set
                Me.arrayLocalidadesField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarLocalidadesPorProvinciaRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' SByte covers only -128 to 127, so a province code outside that range cannot be assigned
        ''' here at all.
        ''' </summary>
        Private codigoProvinciaField As SByte
        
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
        Public Property codigoProvincia() As SByte
            Get
                ' Returns 0 when never set, and 0 is what gets sent because the field has no
                ' Specified flag.
                Return Me.codigoProvinciaField
            End Get
            Set
                Me.codigoProvinciaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class provinciaType
        
        ''' <summary>
        ''' Declared SByte like codigoProvincia in the localidades request, so a code taken from a
        ''' provincia entry can be assigned there directly without conversion.
        ''' </summary>
        Private codigoField As SByte
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As SByte
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarProvinciasReturnType
        
        ''' <summary>
        ''' Filled from provincia children; each entry supplies a codigo usable as the input of the
        ''' localidades request.
        ''' </summary>
        Private arrayProvinciasField() As provinciaType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("provincia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayProvincias() As provinciaType()
            Get
                Return Me.arrayProvinciasField
            End Get
            Set
                Me.arrayProvinciasField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarProvinciasRequestType
        
        ''' <summary>
        ''' Credentials-only request, the same shape as the especies, cosechas and establecimientos
        ''' requests.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class cosechaType
        
        ''' <summary>
        ''' Unlike the other catalog codes this is a String, so its text is kept exactly as sent and
        ''' any leading zeros survive.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarCosechasReturnType
        
        ''' <summary>
        ''' Filled from cosecha children of the arrayCosechas wrapper; Nothing if the wrapper is
        ''' missing.
        ''' </summary>
        Private arrayCosechasField() As cosechaType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("cosecha", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCosechas() As cosechaType()
            Get
                Return Me.arrayCosechasField
            End Get
            Set
                Me.arrayCosechasField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarCosechasRequestType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarEstablecimientosReturnType
        
        ''' <summary>
        ''' Plain Long values with no description, read from establecimiento children; they share
        ''' the type of the establecimiento field in the detail record.
        ''' </summary>
        Private arrayEstablecimientosField() As Long
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' A non-numeric establecimiento entry makes deserialization of the whole reply throw,
        ''' because each item is parsed as Long.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("establecimiento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayEstablecimientos() As Long()
            Get
                Return Me.arrayEstablecimientosField
            End Get
            Set
                Me.arrayEstablecimientosField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarEstablecimientosRequestType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarConstanciaCTGPDFReturnType
        
        ''' <summary>
        ''' The file arrives as element text and the serializer hands it over unchanged; any
        ''' decoding into bytes is left to the caller.
        ''' </summary>
        Private archivoField As String
        
        ''' <summary>
        ''' When the document cannot be produced, expect archivo to be Nothing and the reason to
        ''' appear here instead.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class consultarConstanciaCTGPDFRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Long with no Specified flag, so it is always sent and defaults to 0 when left unset.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Partial Public Class detalleConsultaCTGActivoType
        
        ''' <summary>
        ''' Unlike every other ctg property in this namespace this one is a String, so callers
        ''' comparing it with a Long must parse it first.
        ''' </summary>
        Private ctgField As String
        
        Private cartaPorteField As String
        
        ''' <summary>
        ''' Named patente here but patenteVehiculo in the detail record; the serializer binds by
        ''' exact element name, so the two are not interchangeable.
        ''' </summary>
        Private patenteField As String
        
        ''' <summary>
        ''' Net weight as text, not a number; parse it before arithmetic, and note that a Nothing
        ''' value means the element was absent.
        ''' </summary>
        Private pesoNetoField As String
        
        Private fechaEmisionField As String
        
        ''' <summary>
        ''' Expiry date as raw text, with the same parsing caveat as the other date fields.
        ''' </summary>
        Private fechaVencimientoField As String
        
        Private usuarioSolicitanteField As String
        
        ''' <summary>
        ''' Stored separately from usuarioSolicitante; the serializer fills each from its own
        ''' element, so either can be Nothing independently.
        ''' </summary>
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
                ' Last accessor of the record; like all the others it returns the stored field
                ' with no conversion or default substitution.
                Return Me.usuarioRealField
            End Get
            Set
                Me.usuarioRealField = value
            End Set
        End Property
    End Class
    
End Namespace
