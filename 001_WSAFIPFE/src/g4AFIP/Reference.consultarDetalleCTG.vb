' Defines the XML message shapes exchanged with the remote CTG service. Request classes carry an
' auth element plus, where needed, a lookup key such as a ctg number or a province code. Return
' classes pair a payload with a list of error strings. Every class is a plain holder of private
' fields behind get/set properties with no logic of its own, and the XmlSerializer reads and
' writes them by property name under the service's XML namespace. A caller fills a request, the
' serialized reply is read back into the matching return type, and both its payload and its
' arrayErrores must be checked, because either may be absent.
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
    ''' Holds the detail of one CTG and is only used nested inside consultarDetalleCTGReturnType.
    ''' XmlTypeAttribute places the type in the service namespace, while every element below is
    ''' Unqualified, so children are written and matched without a namespace, as in a plain ctg
    ''' element. Changing that Form would stop the serializer from matching the service's elements,
    ''' and the properties would silently keep their defaults. Dates, tax ids and flags are kept as
    ''' text exactly as received. Numeric members must parse into their declared types, or
    ''' deserialization fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarDetalleCTGDatosReturnType
        
        ''' <summary>
        ''' A 64-bit number here, whereas detalleConsultaCTGActivoType holds ctg as String. Moving a
        ''' value between the two types needs an explicit conversion.
        ''' </summary>
        Private ctgField As Long
        
        Private solicitanteField As String
        
        ''' <summary>
        ''' A Long like ctg, with no Specified companion. If the element is missing from the reply,
        ''' this reads as 0 rather than failing.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private estadoField As String
        
        ''' <summary>
        ''' Kept as raw text with no date parsing. Any format the service uses passes through
        ''' untouched, and a missing element leaves Nothing, so callers must parse and null-check it
        ''' themselves.
        ''' </summary>
        Private fechaEmisionField As String
        
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        ''' <summary>
        ''' Tax identifiers in this type are strings, not numbers. The text is stored verbatim with
        ''' no digit or length check.
        ''' </summary>
        Private cuitCanjeadorField As String
        
        ''' <summary>
        ''' Declared as String rather than Boolean, so whatever token the service sends is kept as
        ''' is. Comparisons against it are textual.
        ''' </summary>
        Private canjeadorComoRemitenteComercialField As String
        
        ''' <summary>
        ''' Plain text, not an especieType. Matching it against the list returned in
        ''' consultarEspeciesReturnType is left to the caller.
        ''' </summary>
        Private especieField As String
        
        Private cuitDestinoField As String
        
        Private cuitDestinatarioField As String
        
        ''' <summary>
        ''' Meaningful only when establecimientoFieldSpecified is True. Otherwise the 0 here means
        ''' the element was absent, not a real value of zero.
        ''' </summary>
        Private establecimientoField As Long
        
        ''' <summary>
        ''' Read by the XmlSerializer through the Specified suffix convention. On read it becomes
        ''' True only when an establecimiento element was present. On write it decides whether that
        ''' element is emitted at all.
        ''' </summary>
        Private establecimientoFieldSpecified As Boolean
        
        Private localidadOrigenField As String
        
        Private localidadDestinoField As String
        
        ''' <summary>
        ''' Text like cosechaType.codigo, which is also String, so the two can be compared directly
        ''' without conversion.
        ''' </summary>
        Private cosechaField As String
        
        Private cuitTransportistaField As String
        
        Private detalleField As String
        
        ''' <summary>
        ''' An Integer with no Specified flag. An absent element and an explicit 0 both end up as 0
        ''' and cannot be told apart.
        ''' </summary>
        Private cantidadHorasField As Integer
        
        Private patenteVehiculoField As String
        
        ''' <summary>
        ''' A Long with no Specified flag. A missing weight reads as 0, the same as a reported zero.
        ''' </summary>
        Private pesoNetoCargaField As Long
        
        ''' <summary>
        ''' Unsigned, holding 0 to 4294967295. Text with a minus sign, or a value above that range,
        ''' cannot be parsed into it, and reading the reply fails.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        ''' <summary>
        ''' A Decimal keeps base-10 digits exactly, so a rate like 12.35 stays 12.35 instead of
        ''' picking up binary rounding error as a Double would.
        ''' </summary>
        Private tarifaReferenciaField As Decimal
        
        ''' <summary>
        ''' Companion to tarifaReferenciaField, following the same rule as
        ''' establecimientoFieldSpecified. When it is False, the 0 in tarifaReferenciaField means
        ''' the element was missing.
        ''' </summary>
        Private tarifaReferenciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A date-time kept as text with no parsing. It is Nothing when the element is absent.
        ''' </summary>
        Private fechaHoraConfirmacionDefinitivaField As String
        
        Private cuitCorredorField As String
        
        Private remitenteComercialcomoProductorField As String
        
        Private ctcCodigoField As String
        
        Private turnoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                ' This accessor and every other one in the file only read or write the backing
                ' field. Nothing is validated, so 0, negative numbers, Nothing and empty strings
                ' are all stored unchanged.
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property solicitante() As String
            Get
                Return Me.solicitanteField
            End Get
            Set
                Me.solicitanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmision() As String
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVigenciaDesde() As String
            Get
                Return Me.fechaVigenciaDesdeField
            End Get
            Set
                Me.fechaVigenciaDesdeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVigenciaHasta() As String
            Get
                Return Me.fechaVigenciaHastaField
            End Get
            Set
                Me.fechaVigenciaHastaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCanjeador() As String
            Get
                Return Me.cuitCanjeadorField
            End Get
            Set
                Me.cuitCanjeadorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property canjeadorComoRemitenteComercial() As String
            Get
                Return Me.canjeadorComoRemitenteComercialField
            End Get
            Set
                Me.canjeadorComoRemitenteComercialField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property especie() As String
            Get
                Return Me.especieField
            End Get
            Set
                Me.especieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestino() As String
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestinatario() As String
            Get
                Return Me.cuitDestinatarioField
            End Get
            Set
                Me.cuitDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property establecimiento() As Long
            Get
                ' Reading this alone cannot tell a missing value from zero. For example, a reply
                ' without the element yields establecimiento = 0 with establecimientoSpecified =
                ' False, so check the flag first.
                Return Me.establecimientoField
            End Get
            Set
                ' Setting the value does not touch establecimientoFieldSpecified. When building
                ' this type for serialization, both must be set, or the element is left out even
                ' if it holds, say, 5.
                Me.establecimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property establecimientoSpecified() As Boolean
            Get
                ' XmlIgnoreAttribute keeps this flag out of the XML itself. The serializer only
                ' consults it by name when deciding whether establecimiento is present.
                Return Me.establecimientoFieldSpecified
            End Get
            Set
                Me.establecimientoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadOrigen() As String
            Get
                Return Me.localidadOrigenField
            End Get
            Set
                Me.localidadOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadDestino() As String
            Get
                Return Me.localidadDestinoField
            End Get
            Set
                Me.localidadDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cosecha() As String
            Get
                Return Me.cosechaField
            End Get
            Set
                Me.cosechaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As String
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalle() As String
            Get
                Return Me.detalleField
            End Get
            Set
                Me.detalleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadHoras() As Integer
            Get
                Return Me.cantidadHorasField
            End Get
            Set
                Me.cantidadHorasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patenteVehiculo() As String
            Get
                Return Me.patenteVehiculoField
            End Get
            Set
                Me.patenteVehiculoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoCarga() As Long
            Get
                Return Me.pesoNetoCargaField
            End Get
            Set
                Me.pesoNetoCargaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kmARecorrer() As UInteger
            Get
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tarifaReferencia() As Decimal
            Get
                ' As with establecimiento, this returns 0 both for a missing element and for a
                ' real zero rate. tarifaReferenciaSpecified is what separates the two cases.
                Return Me.tarifaReferenciaField
            End Get
            Set
                Me.tarifaReferenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tarifaReferenciaSpecified() As Boolean
            Get
                Return Me.tarifaReferenciaFieldSpecified
            End Get
            Set
                ' Must be set to True alongside tarifaReferencia when building this type, or the
                ' rate is omitted on write.
                Me.tarifaReferenciaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHoraConfirmacionDefinitiva() As String
            Get
                Return Me.fechaHoraConfirmacionDefinitivaField
            End Get
            Set
                Me.fechaHoraConfirmacionDefinitivaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCorredor() As String
            Get
                Return Me.cuitCorredorField
            End Get
            Set
                Me.cuitCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitenteComercialcomoProductor() As String
            Get
                Return Me.remitenteComercialcomoProductorField
            End Get
            Set
                Me.remitenteComercialcomoProductorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctcCodigo() As String
            Get
                Return Me.ctcCodigoField
            End Get
            Set
                Me.ctcCodigoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property turno() As String
            Get
                ' The last member of the detail. Like the other strings, it is Nothing when the
                ' service omits the element.
                Return Me.turnoField
            End Get
            Set
                Me.turnoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarDetalleCTGReturnType
        
        ''' <summary>
        ''' The payload half of the reply. An absent consultarDetalleCTGDatos element leaves this
        ''' Nothing, so callers check it, and arrayErrores, before reading any detail member.
        ''' </summary>
        Private consultarDetalleCTGDatosField As consultarDetalleCTGDatosReturnType
        
        ''' <summary>
        ''' Mapped by XmlArray and XmlArrayItem("error") to a wrapper element holding error
        ''' children. For example, a wrapper with two error elements yields an array of length 2,
        ''' and no wrapper at all leaves the array Nothing.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property consultarDetalleCTGDatos() As consultarDetalleCTGDatosReturnType
            Get
                Return Me.consultarDetalleCTGDatosField
            End Get
            Set
                Me.consultarDetalleCTGDatosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                ' Assigns the array reference as given; no copy is made here, so later changes to
                ' the caller's array show through this property.
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarDetalleCTGRequestType
        
        ''' <summary>
        ''' The credentials element sent with the query. This class neither fills nor checks it, so
        ''' the caller must set it before sending.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Has no Specified companion, so it is always serialized. An unset request goes out asking
        ''' for ctg 0.
        ''' </summary>
        Private ctgField As Long
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class especieType
        
        ''' <summary>
        ''' An Integer code, unlike cosechaType.codigo, which is text. A non-numeric code in the
        ''' reply makes reading fail.
        ''' </summary>
        Private codigoField As Integer
        
        ''' <summary>
        ''' Free text paired with codigo. It is Nothing if the element is missing.
        ''' </summary>
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarEspeciesReturnType
        
        ''' <summary>
        ''' Each especie element inside the arrayEspecies wrapper becomes one especieType, in
        ''' document order. An absent wrapper leaves the array Nothing rather than empty.
        ''' </summary>
        Private arrayEspeciesField() As especieType
        
        ''' <summary>
        ''' The same error-list shape as in every other return type here: text items named error
        ''' inside an arrayErrores wrapper.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarEspeciesRequestType
        
        ''' <summary>
        ''' This request carries only auth, with no filter or key, so the reply is the service's
        ''' whole list of especies.
        ''' </summary>
        Private authField As authType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class localidadType
        
        ''' <summary>
        ''' Same shape as especieType, an Integer code plus text, but a separate type, so the two
        ''' are not interchangeable in code.
        ''' </summary>
        Private codigoField As Integer
        
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarLocalidadesPorProvinciaReturnType
        
        ''' <summary>
        ''' One localidadType per localidad element. The list is tied to the province asked for in
        ''' consultarLocalidadesPorProvinciaRequestType.
        ''' </summary>
        Private arrayLocalidadesField() As localidadType
        
        Private arrayErroresField() As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarLocalidadesPorProvinciaRequestType
        
        ''' <summary>
        ''' Credentials for the lookup. As with the other requests, it is sent as whatever the
        ''' caller assigned, including Nothing.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' An SByte holds only -128 to 127. With Option Strict Off, assigning an Integer such as
        ''' 200 compiles but throws an OverflowException at run time, while 24 fits.
        ''' </summary>
        Private codigoProvinciaField As SByte
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class provinciaType
        
        ''' <summary>
        ''' Declared SByte like codigoProvincia in the locality request, so a code taken from this
        ''' list can be passed straight into that request without conversion.
        ''' </summary>
        Private codigoField As SByte
        
        ''' <summary>
        ''' The readable name that goes with codigo. It is kept as received and is Nothing when
        ''' absent.
        ''' </summary>
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As SByte
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarProvinciasReturnType
        
        ''' <summary>
        ''' One provinciaType per provincia element. A province code that does not fit an SByte
        ''' makes reading fail.
        ''' </summary>
        Private arrayProvinciasField() As provinciaType
        
        ''' <summary>
        ''' Error strings for the province lookup, using the same wrapper and item names as the
        ''' other return types.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarProvinciasRequestType
        
        ''' <summary>
        ''' Only auth is sent, so the reply lists all provinces known to the service.
        ''' </summary>
        Private authField As authType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class cosechaType
        
        ''' <summary>
        ''' Unlike the other code types in this file, this code is a String, so leading zeros or
        ''' non-digit characters survive unchanged.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCosechasReturnType
        
        ''' <summary>
        ''' One cosechaType per cosecha element inside the arrayCosechas wrapper. The array is
        ''' Nothing if the wrapper is missing.
        ''' </summary>
        Private arrayCosechasField() As cosechaType
        
        Private arrayErroresField() As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarCosechasRequestType
        
        ''' <summary>
        ''' Carries credentials only, with no filter.
        ''' </summary>
        Private authField As authType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarEstablecimientosReturnType
        
        ''' <summary>
        ''' Each establecimiento element is parsed into a Long. These values can be compared
        ''' directly with establecimiento in the CTG detail, which is also Long, once
        ''' establecimientoSpecified is True there.
        ''' </summary>
        Private arrayEstablecimientosField() As Long
        
        ''' <summary>
        ''' Errors for the establecimientos lookup. An empty wrapper gives a zero-length array,
        ''' while a missing wrapper gives Nothing.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarEstablecimientosRequestType
        
        ''' <summary>
        ''' Credentials only, with no other parameter.
        ''' </summary>
        Private authField As authType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarConstanciaCTGPDFReturnType
        
        ''' <summary>
        ''' The document comes back as a String, not as bytes. Any decoding into a file is left to
        ''' the caller, and the field is Nothing when the reply carries only errors.
        ''' </summary>
        Private archivoField As String
        
        ''' <summary>
        ''' Checked alongside archivo. A reply can hold errors in place of the document.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property archivo() As String
            Get
                Return Me.archivoField
            End Get
            Set
                Me.archivoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class consultarConstanciaCTGPDFRequestType
        
        ''' <summary>
        ''' Credentials for the document request, set by the caller.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' The CTG whose document is requested. It is always serialized, so an unset value sends 0.
        ''' </summary>
        Private ctgField As Long
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")>  _
    Public Class detalleConsultaCTGActivoType
        
        ''' <summary>
        ''' Every member of this type is a String, even ctg, cartaPorte and pesoNeto, which the
        ''' detail type holds as Long. A ctg of 12345 is the text "12345" here but the number 12345
        ''' there, so matching the two needs Long.Parse or a string conversion.
        ''' </summary>
        Private ctgField As String
        
        ''' <summary>
        ''' Text rather than Long, so this type keeps values that would not parse as numbers instead
        ''' of failing on them.
        ''' </summary>
        Private cartaPorteField As String
        
        ''' <summary>
        ''' Plain text, with no format applied or checked.
        ''' </summary>
        Private patenteField As String
        
        ''' <summary>
        ''' Text rather than a number. A value such as 030000 keeps its leading zero here, where a
        ''' Long would drop it.
        ''' </summary>
        Private pesoNetoField As String
        
        ''' <summary>
        ''' A date kept as text, like the date members of the detail type. Comparing or sorting
        ''' these strings is textual, not chronological, unless the caller parses them.
        ''' </summary>
        Private fechaEmisionField As String
        
        ''' <summary>
        ''' Text with no parsing, and Nothing when the element is missing.
        ''' </summary>
        Private fechaVencimientoField As String
        
        ''' <summary>
        ''' Stored as a separate field from usuarioReal. Both are kept verbatim and may hold
        ''' different values.
        ''' </summary>
        Private usuarioSolicitanteField As String
        
        ''' <summary>
        ''' The last member of this type. It is written and read as an unqualified element like all
        ''' the others.
        ''' </summary>
        Private usuarioRealField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As String
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As String
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patente() As String
            Get
                Return Me.patenteField
            End Get
            Set
                Me.patenteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNeto() As String
            Get
                Return Me.pesoNetoField
            End Get
            Set
                Me.pesoNetoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmision() As String
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVencimiento() As String
            Get
                Return Me.fechaVencimientoField
            End Get
            Set
                Me.fechaVencimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property usuarioSolicitante() As String
            Get
                Return Me.usuarioSolicitanteField
            End Get
            Set
                Me.usuarioSolicitanteField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
End Namespace
