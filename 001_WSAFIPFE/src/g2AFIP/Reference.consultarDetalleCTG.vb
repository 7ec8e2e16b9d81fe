' Defines the data classes that XmlSerializer maps to and from the XML messages of a CTG query
' service. The classes come in request and return pairs named after each query, plus small
' code-and-description item classes that the return lists hold. Each request class carries an
' authType value and, where the query needs one, a key such as a ctg number or a province code.
' Each return class carries its result data next to an arrayErrores list of message strings. Every
' property only stores and returns its backing field, so what a caller sets is exactly what the
' serializer writes, and what the XML holds is exactly what the caller reads. The classes share no
' state and need no call order beyond filling a request before it is serialized.
Option Strict Off
Option Explicit On


Namespace g2AFIP
    
    ''' <summary>
    ''' Holds the detail record for one ctg. The XmlType namespace applies to the type as a whole,
    ''' while the Unqualified form on each member means child elements are read and written without
    ''' a namespace. If either setting changes, the serializer stops matching the incoming elements
    ''' and skips them silently, leaving the properties at their defaults instead of raising an
    ''' error.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarDetalleCTGDatosReturnType
        
        ''' <summary>
        ''' Kept as a Long with no Specified flag, so a missing ctg element and a ctg of 0 read the
        ''' same after deserialization.
        ''' </summary>
        Private ctgField As Long
        
        ''' <summary>
        ''' String members stay Nothing when their element is absent from the reply, and a Nothing
        ''' value is left out when writing, so callers should test for Nothing before using the
        ''' text.
        ''' </summary>
        Private solicitanteField As String
        
        ''' <summary>
        ''' Numeric here, while detalleConsultaCTGActivoType carries cartaPorte as text, so
        ''' comparing the two needs an explicit conversion. Any leading zeros in the text would be
        ''' lost once parsed into this Long.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Held as free text; no set of allowed values is checked here, so any state string the
        ''' reply carries is accepted as is.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' Dates are kept as the raw element text. No date parsing happens here, so the format is
        ''' whatever the reply sends, and any conversion to DateTime, including the choice of format
        ''' and culture, is left to the caller.
        ''' </summary>
        Private fechaEmisionField As String
        
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        Private cuitCanjeadorField As String
        
        Private canjeadorComoRemitenteComercialField As String
        
        Private especieField As String
        
        Private cuitDestinoField As String
        
        Private cuitDestinatarioField As String
        
        ''' <summary>
        ''' Read this value only together with establecimientoFieldSpecified, because on its own a 0
        ''' can mean either a real zero or no element at all.
        ''' </summary>
        Private establecimientoField As Long
        
        ''' <summary>
        ''' XmlSerializer sets this flag True when it reads an establecimiento element, and when
        ''' writing it emits that element only if the flag is True. For example, setting
        ''' establecimiento to 42 and leaving the flag False writes no establecimiento element at
        ''' all.
        ''' </summary>
        Private establecimientoFieldSpecified As Boolean
        
        Private localidadOrigenField As String
        
        Private localidadDestinoField As String
        
        Private cosechaField As String
        
        Private cuitTransportistaField As String
        
        Private detalleField As String
        
        ''' <summary>
        ''' Integer with no Specified flag, so an absent element leaves 0, with nothing to show
        ''' whether a value was actually sent.
        ''' </summary>
        Private cantidadHorasField As Integer
        
        Private patenteVehiculoField As String
        
        ''' <summary>
        ''' Parsed as a Long, so malformed or fractional text in this element makes deserialization
        ''' throw, whereas detalleConsultaCTGActivoType keeps its pesoNeto as plain text.
        ''' </summary>
        Private pesoNetoCargaField As Long
        
        ''' <summary>
        ''' Unsigned, with a range of 0 to 4294967295. A negative or larger number in the XML makes
        ''' deserialization fail rather than wrap around. Assigning a negative Integer from code
        ''' throws OverflowException at run time under VB's default checked conversions, which
        ''' Option Strict Off still applies.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        ''' <summary>
        ''' Decimal keeps the value exactly as written in the XML, so 1234.56 stays 1234.56 with no
        ''' binary rounding.
        ''' </summary>
        Private tarifaReferenciaField As Decimal
        
        ''' <summary>
        ''' Follows the same rule as establecimientoFieldSpecified. A reply without tarifaReferencia
        ''' leaves this False and the value 0, so read the value only when this flag is True.
        ''' </summary>
        Private tarifaReferenciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Date and time kept as raw text, exactly as it arrives, like the other date members.
        ''' </summary>
        Private fechaHoraConfirmacionDefinitivaField As String
        
        Private cuitCorredorField As String
        
        Private remitenteComercialcomoProductorField As String
        
        ''' <summary>
        ''' Text code kept exactly as sent; no length or format check happens here.
        ''' </summary>
        Private ctcCodigoField As String
        
        ''' <summary>
        ''' Each property takes its XML element name from its own name, because no ElementName is
        ''' given. Renaming a property here renames the element, and the serializer will then skip
        ''' the matching element in replies without raising an error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                ' The setter stores the value as given; no range or format check happens here or
                ' in any other setter of these classes.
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
        ''' XmlIgnore keeps this flag itself out of the XML. The serializer links it to
        ''' establecimiento only through the name pattern, so renaming either member breaks the
        ''' link, and from then on the Long would be written every time, as 0 when unset.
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
        ''' Kept exact as a Decimal. When building an object by hand, set tarifaReferenciaSpecified
        ''' as well, or this value is left out of the output.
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
        ''' Like establecimientoSpecified, this flag is tied to its value by name only and never
        ''' appears in the XML itself.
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
        Public Property ctcCodigo() As String
            Get
                Return Me.ctcCodigoField
            End Get
            Set
                Me.ctcCodigoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps one detail reply: consultarDetalleCTGDatos holds the record and arrayErrores holds the
    ''' messages. Nothing here ties the two together, so a caller must check both, and either one
    ''' can be Nothing when its element is absent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarDetalleCTGReturnType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no consultarDetalleCTGDatos element, so callers must
        ''' check it before reading any of its members.
        ''' </summary>
        Private consultarDetalleCTGDatosField As consultarDetalleCTGDatosReturnType
        
        Private arrayErroresField() As String
        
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
        ''' XmlArray together with XmlArrayItem means the strings sit inside an arrayErrores wrapper
        ''' element, one error element per string. With IsNullable False, a Nothing entry is skipped
        ''' on output instead of being written as a nil element, so the array {"a", Nothing, "b"}
        ''' writes two error elements. When the wrapper element is absent, the property stays
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                ' Returns the stored array itself rather than a copy, so a caller that changes its
                ' items also changes the state of this object.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for one detail record: auth is passed through untouched and ctg selects the record.
    ''' Because ctg is a Long with no Specified flag, it is always written, and it goes out as 0 if
    ''' it was never set.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarDetalleCTGRequestType
        
        ''' <summary>
        ''' Not created here. It stays Nothing until the caller assigns it, and a Nothing auth is
        ''' left out of the request rather than sent as an empty element.
        ''' </summary>
        Private authField As authType
        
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
    
    ''' <summary>
    ''' One item of the species list, made of an Integer code and its description text. The detail
    ''' record carries especie as a plain String rather than as this type, so matching the two is
    ''' left to the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class especieType
        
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
    
    ''' <summary>
    ''' Reply to the species query: a list of especieType items alongside the error list, both of
    ''' which are Nothing when their wrapper elements are absent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarEspeciesReturnType
        
        Private arrayEspeciesField() As especieType
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Items are written and read as especie elements inside the arrayEspecies wrapper. The
        ''' item element name comes from XmlArrayItem, not from the class name especieType, so
        ''' renaming the class does not change the XML.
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
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request that carries only auth, so the species query takes no other parameter.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarEspeciesRequestType
        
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
    ''' One item of the locality list. Its code is an Integer, while the detail record names
    ''' localities as free text, so this code is not carried there.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class localidadType
        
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
    
    ''' <summary>
    ''' Reply to the locality query, holding localidad items inside an arrayLocalidades wrapper next
    ''' to the usual error list.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarLocalidadesPorProvinciaReturnType
        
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
    
    ''' <summary>
    ''' Request for the localities of one province, identified by codigoProvincia; the auth value is
    ''' passed through unchanged, as in the other requests.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarLocalidadesPorProvinciaRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' SByte, range -128 to 127, the same type as provinciaType.codigo, so a code read from
        ''' consultarProvinciasReturnType can be passed here without conversion. Assigning an
        ''' Integer such as 130 throws OverflowException at run time.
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
        
        ''' <summary>
        ''' Always written, even when never set, because SByte has no Specified flag; an unset
        ''' request therefore sends province 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoProvincia() As SByte
            Get
                Return Me.codigoProvinciaField
            End Get
            Set
                Me.codigoProvinciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One item of the province list, with an SByte code that matches the type of the request's
    ''' codigoProvincia.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class provinciaType
        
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
    
    ''' <summary>
    ''' Reply to the province query. Each provincia element becomes one provinciaType, in the order
    ''' the elements appear in the XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarProvinciasReturnType
        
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
    
    ''' <summary>
    ''' Request that carries only auth, with no further filter on the province list.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarProvinciasRequestType
        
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
    ''' Unlike especieType and localidadType, the code here is a String, so it holds whatever text
    ''' the reply sends and must be compared as text, not as a number.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class cosechaType
        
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
    
    ''' <summary>
    ''' Reply to the harvest query, holding cosecha items inside an arrayCosechas wrapper next to
    ''' the error list.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCosechasReturnType
        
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
    
    ''' <summary>
    ''' Request that carries only auth, with no other parameter.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCosechasRequestType
        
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
    ''' The list holds bare Long numbers, one establecimiento element each, with no description
    ''' object. IsNullable False has no effect on these items, because a Long can never be Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarEstablecimientosReturnType
        
        Private arrayEstablecimientosField() As Long
        
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Each item is parsed as a Long, so any non-numeric establecimiento element makes the
        ''' whole deserialization fail rather than skipping that one entry.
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
    
    ''' <summary>
    ''' Request that carries only auth, with no filter on the list of establishments.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarEstablecimientosRequestType
        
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
    ''' Reply for the constancia query. archivo holds the raw element text, and any decoding of that
    ''' content into a file is left to the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarConstanciaCTGPDFReturnType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no archivo element, for example when only errors come
        ''' back.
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
    ''' Request keyed by a Long ctg, like consultarDetalleCTGRequestType, so an unset ctg is
    ''' likewise sent as 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarConstanciaCTGPDFRequestType
        
        Private authField As authType
        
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
    
    ''' <summary>
    ''' Every member is a String, including ctg, cartaPorte and pesoNeto, which are numeric types in
    ''' consultarDetalleCTGDatosReturnType. Values pass through without parsing, so a malformed
    ''' number here does not fail deserialization, whereas the same text in those Long fields would.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class detalleConsultaCTGActivoType
        
        ''' <summary>
        ''' Text rather than Long, so converting it to match consultarDetalleCTGDatosReturnType.ctg
        ''' needs an explicit parse that can fail.
        ''' </summary>
        Private ctgField As String
        
        Private cartaPorteField As String
        
        Private patenteField As String
        
        Private pesoNetoField As String
        
        Private fechaEmisionField As String
        
        Private fechaVencimientoField As String
        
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
        
        ''' <summary>
        ''' Weight kept as text; any arithmetic needs a conversion that the caller has to make and
        ''' guard.
        ''' </summary>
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
        
        ''' <summary>
        ''' Expiry date kept as raw text, with the same format caveats as the other date members.
        ''' </summary>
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
                ' Returns the stored string unchanged, or Nothing when the element was absent.
                Return Me.usuarioRealField
            End Get
            Set
                Me.usuarioRealField = value
            End Set
        End Property
    End Class
    
End Namespace
