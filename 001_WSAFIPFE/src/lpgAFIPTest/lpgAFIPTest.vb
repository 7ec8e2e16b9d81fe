' Defines plain data classes that XmlSerializer maps to and from elements of the wslpg XML
' namespace, used as request and response payloads for a web service. Each class keeps private
' backing fields behind get/set properties that contain no logic, so values go out exactly as set
' and come back exactly as parsed. Optional numeric and date elements are paired with an
' XmlIgnore'd Boolean whose name ends in Specified: the serializer writes the element only when
' that flag is True, and sets the flag to True when the element appears on input. Strings, nested
' objects and arrays are left out of the XML when they are Nothing. CgConsultarReturnType is the
' root that ties the others together: it nests CgAutorizacionType, CgCabeceraAutorizarType and
' three more object-typed parts, plus three lists of LpgCodigoDescripcionType entries.
Namespace lpgAFIPTest
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgRetencionType
        
        ''' <summary>
        ''' Maps LpgRetencionType. codigoConcepto and detalleAclaratorio are strings with no
        ''' Specified flag, so the serializer omits either element only when its value is Nothing.
        ''' </summary>
        Private codigoConceptoField As String
        
        ''' <summary>
        ''' No length or content check happens here: the string is written as given, and the
        ''' serializer escapes XML-special characters.
        ''' </summary>
        Private detalleAclaratorioField As String
        
        ''' <summary>
        ''' baseCalculo is optional on the wire, so assigning it alone has no visible effect.
        ''' Example: setting baseCalculo to 1500.50 while baseCalculoSpecified stays False writes no
        ''' baseCalculo element; setting the flag True writes 1500.50.
        ''' </summary>
        Private baseCalculoField As Decimal
        
        ''' <summary>
        ''' Defaults to False, so every new instance omits baseCalculo until a caller sets this
        ''' flag. After deserialization the flag shows whether the element was present, and it is
        ''' the only way to tell an absent value from a real zero.
        ''' </summary>
        Private baseCalculoFieldSpecified As Boolean
        
        ''' <summary>
        ''' alicuota has no Specified partner, so it is always written. An instance that never sets
        ''' it sends 0 rather than leaving the element out.
        ''' </summary>
        Private alicuotaField As Decimal
        
        ''' <summary>
        ''' Long gives nroCertificadoRetencion the full 64-bit range. On input, a value outside that
        ''' range makes deserialization fail rather than being clipped.
        ''' </summary>
        Private nroCertificadoRetencionField As Long
        
        ''' <summary>
        ''' Must be set True along with nroCertificadoRetencion for the number to be sent. Left
        ''' False, the number is dropped even if it is non-zero.
        ''' </summary>
        Private nroCertificadoRetencionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as a full Date, but the DataType of date on its property means only the calendar
        ''' part is written. Any time of day set here is lost on the round trip.
        ''' </summary>
        Private fechaCertificadoRetencionField As Date
        
        ''' <summary>
        ''' Follows the same pairing rule as the other Specified flags: the date element is written
        ''' only when this is True, so an unset flag hides the default Date value instead of sending
        ''' it.
        ''' </summary>
        Private fechaCertificadoRetencionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps the amount exact. XmlSerializer writes it in invariant culture with a dot
        ''' as the decimal separator, whatever the machine's regional settings are.
        ''' </summary>
        Private importeCertificadoRetencionField As Decimal
        
        ''' <summary>
        ''' Controls whether importeCertificadoRetencion is emitted. Each optional element has its
        ''' own flag, so setting one flag never affects another.
        ''' </summary>
        Private importeCertificadoRetencionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unqualified form writes the child element without a namespace prefix, while the
        ''' enclosing type stays in the namespace declared on the class. Changing Form would change
        ''' the element names the service receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoConcepto() As String
            Get
                Return Me.codigoConceptoField
            End Get
            Set
                Me.codigoConceptoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleAclaratorio() As String
            Get
                Return Me.detalleAclaratorioField
            End Get
            Set
                Me.detalleAclaratorioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter and setter are plain pass-throughs. Assigning baseCalculo does not set
        ''' baseCalculoSpecified, so callers must set both.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseCalculo() As Decimal
            Get
                Return Me.baseCalculoField
            End Get
            Set
                Me.baseCalculoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to baseCalculo
        ''' only by the naming convention, so renaming either property silently breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseCalculoSpecified() As Boolean
            Get
                Return Me.baseCalculoFieldSpecified
            End Get
            Set
                Me.baseCalculoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuota() As Decimal
            Get
                Return Me.alicuotaField
            End Get
            Set
                Me.alicuotaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCertificadoRetencion() As Long
            Get
                Return Me.nroCertificadoRetencionField
            End Get
            Set
                Me.nroCertificadoRetencionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroCertificadoRetencionSpecified() As Boolean
            Get
                Return Me.nroCertificadoRetencionFieldSpecified
            End Get
            Set
                Me.nroCertificadoRetencionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaCertificadoRetencion() As Date
            Get
                Return Me.fechaCertificadoRetencionField
            End Get
            Set
                Me.fechaCertificadoRetencionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaCertificadoRetencionSpecified() As Boolean
            Get
                Return Me.fechaCertificadoRetencionFieldSpecified
            End Get
            Set
                Me.fechaCertificadoRetencionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCertificadoRetencion() As Decimal
            Get
                Return Me.importeCertificadoRetencionField
            End Get
            Set
                Me.importeCertificadoRetencionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeCertificadoRetencionSpecified() As Boolean
            Get
                Return Me.importeCertificadoRetencionFieldSpecified
            End Get
            Set
                Me.importeCertificadoRetencionFieldSpecified = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgDeduccionType
        
        ''' <summary>
        ''' Maps LpgDeduccionType. As in LpgRetencionType, the two strings are omitted when Nothing.
        ''' Four numeric members (diasAlmacenaje, precioPKGdiario, comisionGastosAdm and
        ''' baseCalculo) are optional through Specified flags, while alicuotaIva is always written.
        ''' </summary>
        Private codigoConceptoField As String
        
        Private detalleAclaratorioField As String
        
        ''' <summary>
        ''' Held as Long, so the XML value must be a whole number. A fractional value on input fails
        ''' to parse.
        ''' </summary>
        Private diasAlmacenajeField As Long
        
        ''' <summary>
        ''' When False, diasAlmacenaje is not written, and after reading it cannot be told apart
        ''' from 0.
        ''' </summary>
        Private diasAlmacenajeFieldSpecified As Boolean
        
        ''' <summary>
        ''' precioPKGdiario is a Decimal. Nothing in this class multiplies it by diasAlmacenaje or
        ''' checks either value, so no product or total is derived here.
        ''' </summary>
        Private precioPKGdiarioField As Decimal
        
        Private precioPKGdiarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' comisionGastosAdm follows the same rule: it is sent only when comisionGastosAdmSpecified
        ''' is True.
        ''' </summary>
        Private comisionGastosAdmField As Decimal
        
        Private comisionGastosAdmFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has the same name and type as baseCalculo in LpgRetencionType, but it is a separate
        ''' private field, so the two instances never share the value.
        ''' </summary>
        Private baseCalculoField As Decimal
        
        Private baseCalculoFieldSpecified As Boolean
        
        ''' <summary>
        ''' There is no Specified field for alicuotaIva, so it is required on the wire and an unset
        ''' value goes out as 0. Example: a deduction with only codigoConcepto set still serializes
        ''' an alicuotaIva element of 0.
        ''' </summary>
        Private alicuotaIvaField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoConcepto() As String
            Get
                Return Me.codigoConceptoField
            End Get
            Set
                Me.codigoConceptoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleAclaratorio() As String
            Get
                Return Me.detalleAclaratorioField
            End Get
            Set
                Me.detalleAclaratorioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diasAlmacenaje() As Long
            Get
                Return Me.diasAlmacenajeField
            End Get
            Set
                Me.diasAlmacenajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property diasAlmacenajeSpecified() As Boolean
            Get
                Return Me.diasAlmacenajeFieldSpecified
            End Get
            Set
                Me.diasAlmacenajeFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPKGdiario() As Decimal
            Get
                Return Me.precioPKGdiarioField
            End Get
            Set
                Me.precioPKGdiarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPKGdiarioSpecified() As Boolean
            Get
                Return Me.precioPKGdiarioFieldSpecified
            End Get
            Set
                Me.precioPKGdiarioFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comisionGastosAdm() As Decimal
            Get
                Return Me.comisionGastosAdmField
            End Get
            Set
                Me.comisionGastosAdmField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property comisionGastosAdmSpecified() As Boolean
            Get
                Return Me.comisionGastosAdmFieldSpecified
            End Get
            Set
                Me.comisionGastosAdmFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseCalculo() As Decimal
            Get
                Return Me.baseCalculoField
            End Get
            Set
                Me.baseCalculoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseCalculoSpecified() As Boolean
            Get
                Return Me.baseCalculoFieldSpecified
            End Get
            Set
                Me.baseCalculoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIva() As Decimal
            Get
                Return Me.alicuotaIvaField
            End Get
            Set
                Me.alicuotaIvaField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class CgConsultarReturnType
        
        ''' <summary>
        ''' Maps CgConsultarReturnType, a composite result. autorizacion, cabecera, primaria,
        ''' retiroTransferencia and preexistente stay Nothing when their elements are missing from
        ''' the input, because deserialization creates no empty objects for absent elements. Callers
        ''' must check each one for Nothing before reading nested values.
        ''' </summary>
        Private autorizacionField As CgAutorizacionType
        
        Private cabeceraField As CgCabeceraAutorizarType
        
        ''' <summary>
        ''' primaria, retiroTransferencia and preexistente are independent references, and nothing
        ''' in this class limits how many of them are filled at once.
        ''' </summary>
        Private primariaField As CgAutorizarPrimariaType
        
        Private retiroTransferenciaField As CgAutorizarRetiroTransferenciaType
        
        Private preexistenteField As CgAutorizarPreexistenteType
        
        ''' <summary>
        ''' Integer is narrower than the Long used for most numeric members here, so an input value
        ''' above 2147483647 fails to deserialize.
        ''' </summary>
        Private nroPlantaField As Integer
        
        ''' <summary>
        ''' nroPlanta is written only when this flag is True. On read, the flag is True only if the
        ''' element was present.
        ''' </summary>
        Private nroPlantaFieldSpecified As Boolean
        
        ''' <summary>
        ''' cuitDepositario is a Long, so its XML text must be a plain integer. Separators such as
        ''' hyphens make parsing fail.
        ''' </summary>
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' This property is spelled alicuotaIVA, while LpgDeduccionType uses alicuotaIva. The XML
        ''' element names come from the property names and are case-sensitive, so each spelling must
        ''' match its own schema element exactly.
        ''' </summary>
        Private alicuotaIVAField As Decimal
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' cuitRemitenteComercial is optional and is sent only when cuitRemitenteComercialSpecified
        ''' is True.
        ''' </summary>
        Private cuitRemitenteComercialField As Long
        
        Private cuitRemitenteComercialFieldSpecified As Boolean
        
        ''' <summary>
        ''' codLocalidad is a Long, while codProvincia below is a Short. Each one has its own
        ''' Specified flag, so either can be present without the other.
        ''' </summary>
        Private codLocalidadField As Long
        
        Private codLocalidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Short limits codProvincia to the range -32768 through 32767. A larger value in the XML
        ''' causes deserialization to fail rather than wrap.
        ''' </summary>
        Private codProvinciaField As Short
        
        Private codProvinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' kilosDisponible is a Decimal, so fractional values survive. Its Specified flag separates
        ''' a missing figure from a real 0.
        ''' </summary>
        Private kilosDisponibleField As Decimal
        
        Private kilosDisponibleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the raw bytes of the pdf element. The base64Binary DataType on its property makes
        ''' the serializer encode to base64 on write and decode on read, so callers work with plain
        ''' bytes. Nothing means no element is written.
        ''' </summary>
        Private pdfField() As Byte
        
        ''' <summary>
        ''' errores is serialized as a wrapper element named errores that contains one error element
        ''' per entry. A Nothing array omits the wrapper, while a zero-length array writes an empty
        ''' wrapper.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' erroresFormato entries are also named error, so the two lists are told apart only by
        ''' their wrapper element.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' eventos uses evento as its item name. When the wrapper is absent on input the array
        ''' stays Nothing, so loops over it need a Nothing check first.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' The getter returns the stored reference itself, so changes made through autorizacion
        ''' alter the object held by this result.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property autorizacion() As CgAutorizacionType
            Get
                Return Me.autorizacionField
            End Get
            Set
                Me.autorizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cabecera() As CgCabeceraAutorizarType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property primaria() As CgAutorizarPrimariaType
            Get
                Return Me.primariaField
            End Get
            Set
                Me.primariaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property retiroTransferencia() As CgAutorizarRetiroTransferenciaType
            Get
                Return Me.retiroTransferenciaField
            End Get
            Set
                Me.retiroTransferenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property preexistente() As CgAutorizarPreexistenteType
            Get
                Return Me.preexistenteField
            End Get
            Set
                Me.preexistenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPlanta() As Integer
            Get
                Return Me.nroPlantaField
            End Get
            Set
                Me.nroPlantaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPlantaSpecified() As Boolean
            Get
                Return Me.nroPlantaFieldSpecified
            End Get
            Set
                Me.nroPlantaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositario() As Long
            Get
                Return Me.cuitDepositarioField
            End Get
            Set
                Me.cuitDepositarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIVA() As Decimal
            Get
                Return Me.alicuotaIVAField
            End Get
            Set
                Me.alicuotaIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaIVASpecified() As Boolean
            Get
                Return Me.alicuotaIVAFieldSpecified
            End Get
            Set
                Me.alicuotaIVAFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRemitenteComercial() As Long
            Get
                Return Me.cuitRemitenteComercialField
            End Get
            Set
                Me.cuitRemitenteComercialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitRemitenteComercialSpecified() As Boolean
            Get
                Return Me.cuitRemitenteComercialFieldSpecified
            End Get
            Set
                Me.cuitRemitenteComercialFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidad() As Long
            Get
                Return Me.codLocalidadField
            End Get
            Set
                Me.codLocalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codLocalidadSpecified() As Boolean
            Get
                Return Me.codLocalidadFieldSpecified
            End Get
            Set
                Me.codLocalidadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvincia() As Short
            Get
                Return Me.codProvinciaField
            End Get
            Set
                Me.codProvinciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codProvinciaSpecified() As Boolean
            Get
                Return Me.codProvinciaFieldSpecified
            End Get
            Set
                Me.codProvinciaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kilosDisponible() As Decimal
            Get
                Return Me.kilosDisponibleField
            End Get
            Set
                Me.kilosDisponibleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kilosDisponibleSpecified() As Boolean
            Get
                Return Me.kilosDisponibleFieldSpecified
            End Get
            Set
                Me.kilosDisponibleFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands back the same array instance, so writing into the returned array
        ''' changes the bytes held here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property pdf() As Byte()
            Get
                Return Me.pdfField
            End Get
            Set
                Me.pdfField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable False on the item means a Nothing entry inside the array is skipped on write
        ''' instead of producing a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class CgAutorizacionType
        
        ''' <summary>
        ''' Maps CgAutorizacionType. ptoEmision, nroOrden, coe and fechaCertificacion have no
        ''' Specified flag, so they are always written, as 0 or the default Date when never
        ''' assigned.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' coe is held as a number, so leading zeros in the XML text are not kept. Example: the
        ''' input 000123 reads back as 123 and is written out as 123.
        ''' </summary>
        Private coeField As Long
        
        Private estadoField As LpgEstadoCertificadoType
        
        ''' <summary>
        ''' DataType date on the property drops the time of day on write. On read, the value comes
        ''' back with a midnight time.
        ''' </summary>
        Private fechaCertificacionField As Date
        
        ''' <summary>
        ''' pesosResumen, serviciosResumen and planta are references. Nothing skips their elements
        ''' on write, and a missing element leaves them Nothing on read.
        ''' </summary>
        Private pesosResumenField As CgPesosResumenType
        
        Private serviciosResumenField As CgServiciosResumenType
        
        Private plantaField As CgPlantaType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coe() As Long
            Get
                Return Me.coeField
            End Get
            Set
                Me.coeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As LpgEstadoCertificadoType
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaCertificacion() As Date
            Get
                Return Me.fechaCertificacionField
            End Get
            Set
                Me.fechaCertificacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesosResumen() As CgPesosResumenType
            Get
                Return Me.pesosResumenField
            End Get
            Set
                Me.pesosResumenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property serviciosResumen() As CgServiciosResumenType
            Get
                Return Me.serviciosResumenField
            End Get
            Set
                Me.serviciosResumenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property planta() As CgPlantaType
            Get
                Return Me.plantaField
            End Get
            Set
                Me.plantaField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class CgPesosResumenType
        
        ''' <summary>
        ''' Maps CgPesosResumenType: five required Decimal values, each always written. The values
        ''' are stored as given, and pesoNetoCertificado is not derived from the other four, so
        ''' nothing here keeps them consistent.
        ''' </summary>
        Private pesoBrutoCertificadoField As Decimal
        
        Private pesoMermaVolatilField As Decimal
        
        Private pesoMermaSecadoField As Decimal
        
        Private pesoMermaZarandeoField As Decimal
        
        Private pesoNetoCertificadoField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoBrutoCertificado() As Decimal
            Get
                Return Me.pesoBrutoCertificadoField
            End Get
            Set
                Me.pesoBrutoCertificadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoMermaVolatil() As Decimal
            Get
                Return Me.pesoMermaVolatilField
            End Get
            Set
                Me.pesoMermaVolatilField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoMermaSecado() As Decimal
            Get
                Return Me.pesoMermaSecadoField
            End Get
            Set
                Me.pesoMermaSecadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoMermaZarandeo() As Decimal
            Get
                Return Me.pesoMermaZarandeoField
            End Get
            Set
                Me.pesoMermaZarandeoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoCertificado() As Decimal
            Get
                Return Me.pesoNetoCertificadoField
            End Get
            Set
                Me.pesoNetoCertificadoField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class CgServiciosResumenType
        
        ''' <summary>
        ''' Maps CgServiciosResumenType: six required Decimal values, all always written.
        ''' servicioTotal is stored, not computed. Example: setting servicioSecado to 100 and
        ''' servicioZarandeo to 50 leaves servicioTotal at 0 until it is assigned.
        ''' </summary>
        Private servicioSecadoField As Decimal
        
        Private servicioZarandeoField As Decimal
        
        Private servicioOtrosField As Decimal
        
        Private servicioGastosGeneralesField As Decimal
        
        ''' <summary>
        ''' importeIVA is an independent stored amount, and no rate from any alicuota member is
        ''' applied to produce it.
        ''' </summary>
        Private importeIVAField As Decimal
        
        Private servicioTotalField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioSecado() As Decimal
            Get
                Return Me.servicioSecadoField
            End Get
            Set
                Me.servicioSecadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioZarandeo() As Decimal
            Get
                Return Me.servicioZarandeoField
            End Get
            Set
                Me.servicioZarandeoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioOtros() As Decimal
            Get
                Return Me.servicioOtrosField
            End Get
            Set
                Me.servicioOtrosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioGastosGenerales() As Decimal
            Get
                Return Me.servicioGastosGeneralesField
            End Get
            Set
                Me.servicioGastosGeneralesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVA() As Decimal
            Get
                Return Me.importeIVAField
            End Get
            Set
                Me.importeIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioTotal() As Decimal
            Get
                Return Me.servicioTotalField
            End Get
            Set
                Me.servicioTotalField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class CgPlantaType
        
        ''' <summary>
        ''' Maps CgPlantaType. nroPlanta and cuitTitularPlanta are optional through Specified flags,
        ''' while razonSocialTitularPlanta is omitted only when Nothing.
        ''' </summary>
        Private nroPlantaField As Integer
        
        Private nroPlantaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long, like every cuit-named member in these classes, so each of them holds a number
        ''' rather than text.
        ''' </summary>
        Private cuitTitularPlantaField As Long
        
        Private cuitTitularPlantaFieldSpecified As Boolean
        
        Private razonSocialTitularPlantaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPlanta() As Integer
            Get
                Return Me.nroPlantaField
            End Get
            Set
                Me.nroPlantaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPlantaSpecified() As Boolean
            Get
                Return Me.nroPlantaFieldSpecified
            End Get
            Set
                Me.nroPlantaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularPlanta() As Long
            Get
                Return Me.cuitTitularPlantaField
            End Get
            Set
                Me.cuitTitularPlantaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularPlantaSpecified() As Boolean
            Get
                Return Me.cuitTitularPlantaFieldSpecified
            End Get
            Set
                Me.cuitTitularPlantaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialTitularPlanta() As String
            Get
                Return Me.razonSocialTitularPlantaField
            End Get
            Set
                Me.razonSocialTitularPlantaField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class CgCabeceraAutorizarType
        
        ''' <summary>
        ''' Maps CgCabeceraAutorizarType. ptoEmision, nroOrden, nroIngBrutoDepositario, codGrano and
        ''' campania have no Specified flag and are always written. cuitDepositante,
        ''' nroIngBrutoDepositante and cuitCorredor are optional.
        ''' </summary>
        Private tipoCertificadoField As CgTipoCertificadoType
        
        ''' <summary>
        ''' ptoEmision and nroOrden share names with fields of CgAutorizacionType, but the two
        ''' classes hold separate copies. The serializer fills each copy from its own element, so
        ''' nothing keeps them equal.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        Private nroIngBrutoDepositarioField As Long
        
        Private titularGranoField As CgTipoTitularGranoType
        
        Private cuitDepositanteField As Long
        
        Private cuitDepositanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' nroIngBrutoDepositante is sent only with its flag set, unlike nroIngBrutoDepositario
        ''' above, which is always written.
        ''' </summary>
        Private nroIngBrutoDepositanteField As Long
        
        Private nroIngBrutoDepositanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' codGrano is required on the wire, so an unset value goes out as 0.
        ''' </summary>
        Private codGranoField As Long
        
        ''' <summary>
        ''' campania is a plain Long with no range check, and whatever number is assigned is written
        ''' as is.
        ''' </summary>
        Private campaniaField As Long
        
        ''' <summary>
        ''' cuitCorredor is optional: it is omitted unless cuitCorredorSpecified is True.
        ''' </summary>
        Private cuitCorredorField As Long
        
        Private cuitCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' datosAdicionales is free text with no length limit here, and a value of Nothing drops
        ''' the element.
        ''' </summary>
        Private datosAdicionalesField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCertificado() As CgTipoCertificadoType
            Get
                Return Me.tipoCertificadoField
            End Get
            Set
                Me.tipoCertificadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoDepositario() As Long
            Get
                Return Me.nroIngBrutoDepositarioField
            End Get
            Set
                Me.nroIngBrutoDepositarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property titularGrano() As CgTipoTitularGranoType
            Get
                Return Me.titularGranoField
            End Get
            Set
                Me.titularGranoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositante() As Long
            Get
                Return Me.cuitDepositanteField
            End Get
            Set
                Me.cuitDepositanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositanteSpecified() As Boolean
            Get
                Return Me.cuitDepositanteFieldSpecified
            End Get
            Set
                Me.cuitDepositanteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoDepositante() As Long
            Get
                Return Me.nroIngBrutoDepositanteField
            End Get
            Set
                Me.nroIngBrutoDepositanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroIngBrutoDepositanteSpecified() As Boolean
            Get
                Return Me.nroIngBrutoDepositanteFieldSpecified
            End Get
            Set
                Me.nroIngBrutoDepositanteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGrano() As Long
            Get
                Return Me.codGranoField
            End Get
            Set
                Me.codGranoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property campania() As Long
            Get
                Return Me.campaniaField
            End Get
            Set
                Me.campaniaField = value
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
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
    End Class

End Namespace
