' Declares the XML data contracts for a credit-invoice web service and its current-account query
' reply, which XmlSerializer maps to and from that service's XML namespace. ComprobanteType is the
' root document: it holds scalar fields, typed sub-objects (SubtotalIVAType, OtroTributoType,
' MotivoRechazoType, InfoTransferenciaType) and arrays of them, each written as a wrapper element
' with repeated children. Optional value-typed elements are paired with a Boolean *Specified flag
' that the serializer reads to decide whether the element is written, and that it sets to True
' when the element is read back. InfoTransferenciaType holds one of two payload types in a single
' Object slot, and the serializer picks the element name from the runtime type.
' ConsultarCtaCteReturnType wraps an account object with event, observation and error lists.
Namespace afipFEC

    ''' <summary>
    ''' XmlType places every element of this type in the service namespace. Serializable lets
    ''' runtime field serialization copy the private backing fields, including the *Specified flags.
    ''' DebuggerStepThrough makes the debugger step over these plain accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ComprobanteType

        ''' <summary>
        ''' A Long, so it has no null state. An unset issuer id is written as 0 and never left out,
        ''' because this field has no *Specified partner.
        ''' </summary>
        Private cuitEmisorField As Long

        Private razonSocialEmiField As String

        ''' <summary>
        ''' A Short. When incoming XML holds a number outside -32768..32767, it cannot be read into
        ''' this field and deserialization fails.
        ''' </summary>
        Private codTipoCmpField As Short

        Private ptovtaField As Integer

        Private nroCmpField As Long

        Private cuitReceptorField As Long

        Private razonSocialRecepField As String

        ''' <summary>
        ''' An enum with no *Specified flag, so it is always serialized. If it is never assigned, it
        ''' goes out as the enum's default member, not as an absent element.
        ''' </summary>
        Private tipoCodAutoField As TipoCodAutorizacionType

        Private codAutorizacionField As Long

        ''' <summary>
        ''' Required date. When unset it holds DateTime.MinValue, and that value is still written,
        ''' because nothing lets the serializer skip it.
        ''' </summary>
        Private fechaEmisionField As Date

        ''' <summary>
        ''' Optional date. It is written only while fechaPuestaDispoFieldSpecified is True. Setting
        ''' the date alone leaves the element out of the XML.
        ''' </summary>
        Private fechaPuestaDispoField As Date

        ''' <summary>
        ''' Starts False. XmlSerializer sets it to True on read when the element is present, so
        ''' after deserialization it tells "absent" apart from a real DateTime.MinValue.
        ''' </summary>
        Private fechaPuestaDispoFieldSpecified As Boolean

        Private fechaVenPagoField As Date

        Private fechaVenPagoFieldSpecified As Boolean

        Private fechaVenAcepField As Date

        Private fechaVenAcepFieldSpecified As Boolean

        ''' <summary>
        ''' Decimal keeps its scale when written in invariant culture. For example, 1234.50D goes
        ''' out as "1234.50" and 1234.5D as "1234.5", so the caller's rounding decides the text
        ''' sent.
        ''' </summary>
        Private importeTotalField As Decimal

        Private codMonedaField As String

        ''' <summary>
        ''' Always written, even when it is 0, because it has no *Specified flag. A caller that
        ''' never sets the exchange rate sends "0".
        ''' </summary>
        Private cotizacionMonedaField As Decimal

        ''' <summary>
        ''' Backs the property CBUEmisor. The XML element name comes from the property, with a
        ''' capital C, and XML names are case-sensitive.
        ''' </summary>
        Private cBUEmisorField As String

        Private aliasEmisorField As String

        ''' <summary>
        ''' Same *Specified pattern as the optional dates: the enum is written only when
        ''' esAnulacionFieldSpecified is True, and the flag is set to True on read when the element
        ''' is present.
        ''' </summary>
        Private esAnulacionField As SiNoSimpleType

        Private esAnulacionFieldSpecified As Boolean

        Private esPostAceptacionField As SiNoSimpleType

        Private esPostAceptacionFieldSpecified As Boolean

        ''' <summary>
        ''' A reference type, so no *Specified flag is needed. When it is Nothing, the element is
        ''' omitted on write and stays Nothing after reading XML that lacks it.
        ''' </summary>
        Private idComprobanteAsociadoField As IdComprobanteType

        ''' <summary>
        ''' The arrays below serialize as a wrapper element holding one child per entry. A Nothing
        ''' array writes no wrapper, while a zero-length array writes an empty wrapper.
        ''' </summary>
        Private referenciasComercialesField() As String

        Private arraySubtotalesIVAField() As SubtotalIVAType

        Private arrayOtrosTributosField() As OtroTributoType

        Private arrayItemsField() As ItemType

        Private datosGeneralesField As String

        Private datosComercialesField As String

        Private leyendaComercialField As String

        Private codCtaCteField As Long

        ''' <summary>
        ''' Unlike tipoAcep just below, this enum has no *Specified partner and is therefore always
        ''' emitted.
        ''' </summary>
        Private estadoField As EstadoCmpType

        Private tipoAcepField As TipoAceptacionSimpleType

        Private tipoAcepFieldSpecified As Boolean

        ''' <summary>
        ''' Its property has no DataType="date", so unlike the date-only fields it round-trips as a
        ''' full xs:dateTime, including the time of day.
        ''' </summary>
        Private fechaHoraAcepField As Date

        Private fechaHoraAcepFieldSpecified As Boolean

        Private arrayMotivosRechazoField() As MotivoRechazoType

        Private opcionTransferenciaField As OpcionTransferenciaSimpleType

        Private opcionTransferenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Holds one of two alternative payloads. See InfoTransferenciaType for how the element
        ''' name is chosen.
        ''' </summary>
        Private infoTransferenciaField As InfoTransferenciaType

        ''' <summary>
        ''' Unqualified form writes child elements with no namespace prefix and no default
        ''' namespace, so only the enclosing type carries the service namespace. Every element
        ''' property in these classes uses this setting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialEmi() As String
            Get
                Return Me.razonSocialEmiField
            End Get
            Set
                Me.razonSocialEmiField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoCmp() As Short
            Get
                Return Me.codTipoCmpField
            End Get
            Set
                Me.codTipoCmpField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptovta() As Integer
            Get
                Return Me.ptovtaField
            End Get
            Set
                Me.ptovtaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCmp() As Long
            Get
                Return Me.nroCmpField
            End Get
            Set
                Me.nroCmpField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialRecep() As String
            Get
                Return Me.razonSocialRecepField
            End Get
            Set
                Me.razonSocialRecepField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCodAuto() As TipoCodAutorizacionType
            Get
                Return Me.tipoCodAutoField
            End Get
            Set
                Me.tipoCodAutoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codAutorizacion() As Long
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "date" maps to xs:date, so only year, month and day are written. Any
        ''' time-of-day part of the DateTime is dropped on serialization and reads back as midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaPuestaDispo() As Date
            Get
                Return Me.fechaPuestaDispoField
            End Get
            Set
                Me.fechaPuestaDispoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still finds it by the
        ''' "&lt;name&gt;Specified" naming rule and uses it to gate the fechaPuestaDispo element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaPuestaDispoSpecified() As Boolean
            Get
                Return Me.fechaPuestaDispoFieldSpecified
            End Get
            Set
                Me.fechaPuestaDispoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Optional payment due date. It is written only while fechaVenPagoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVenPago() As Date
            Get
                Return Me.fechaVenPagoField
            End Get
            Set
                Me.fechaVenPagoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVenPagoSpecified() As Boolean
            Get
                Return Me.fechaVenPagoFieldSpecified
            End Get
            Set
                Me.fechaVenPagoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Optional acceptance due date. It is written only while fechaVenAcepSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVenAcep() As Date
            Get
                Return Me.fechaVenAcepField
            End Get
            Set
                Me.fechaVenAcepField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVenAcepSpecified() As Boolean
            Get
                Return Me.fechaVenAcepFieldSpecified
            End Get
            Set
                Me.fechaVenAcepFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotal() As Decimal
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codMoneda() As String
            Get
                Return Me.codMonedaField
            End Get
            Set
                Me.codMonedaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cotizacionMoneda() As Decimal
            Get
                Return Me.cotizacionMonedaField
            End Get
            Set
                Me.cotizacionMonedaField = value
            End Set
        End Property

        ''' <summary>
        ''' No explicit element name is given, so the serializer uses "CBUEmisor" exactly as spelled
        ''' here. Renaming the property changes the wire name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CBUEmisor() As String
            Get
                Return Me.cBUEmisorField
            End Get
            Set
                Me.cBUEmisorField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is "AliasEmisor", taken from the property's capitalization rather than
        ''' from the lowercase backing field.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AliasEmisor() As String
            Get
                Return Me.aliasEmisorField
            End Get
            Set
                Me.aliasEmisorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esAnulacion() As SiNoSimpleType
            Get
                Return Me.esAnulacionField
            End Get
            Set
                Me.esAnulacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esAnulacionSpecified() As Boolean
            Get
                Return Me.esAnulacionFieldSpecified
            End Get
            Set
                Me.esAnulacionFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esPostAceptacion() As SiNoSimpleType
            Get
                Return Me.esPostAceptacionField
            End Get
            Set
                Me.esPostAceptacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esPostAceptacionSpecified() As Boolean
            Get
                Return Me.esPostAceptacionFieldSpecified
            End Get
            Set
                Me.esPostAceptacionFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idComprobanteAsociado() As IdComprobanteType
            Get
                Return Me.idComprobanteAsociadoField
            End Get
            Set
                Me.idComprobanteAsociadoField = value
            End Set
        End Property

        ''' <summary>
        ''' The wrapper element is named referenciasComerciales and each string becomes a "texto"
        ''' child. With IsNullable False, a Nothing entry is skipped rather than written as an
        ''' xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("texto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property referenciasComerciales() As String()
            Get
                Return Me.referenciasComercialesField
            End Get
            Set
                Me.referenciasComercialesField = value
            End Set
        End Property

        ''' <summary>
        ''' Each SubtotalIVAType becomes a "subtotalIVA" child inside an arraySubtotalesIVA wrapper.
        ''' Nothing entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("subtotalIVA", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arraySubtotalesIVA() As SubtotalIVAType()
            Get
                Return Me.arraySubtotalesIVAField
            End Get
            Set
                Me.arraySubtotalesIVAField = value
            End Set
        End Property

        ''' <summary>
        ''' Each OtroTributoType becomes an "otroTributo" child inside an arrayOtrosTributos
        ''' wrapper. A Nothing array omits the wrapper entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("otroTributo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayOtrosTributos() As OtroTributoType()
            Get
                Return Me.arrayOtrosTributosField
            End Get
            Set
                Me.arrayOtrosTributosField = value
            End Set
        End Property

        ''' <summary>
        ''' Each ItemType entry becomes an "item" child. On read, the serializer builds a new array
        ''' sized to the children found.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("item", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayItems() As ItemType()
            Get
                Return Me.arrayItemsField
            End Get
            Set
                Me.arrayItemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosGenerales() As String
            Get
                Return Me.datosGeneralesField
            End Get
            Set
                Me.datosGeneralesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosComerciales() As String
            Get
                Return Me.datosComercialesField
            End Get
            Set
                Me.datosComercialesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property leyendaComercial() As String
            Get
                Return Me.leyendaComercialField
            End Get
            Set
                Me.leyendaComercialField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCtaCte() As Long
            Get
                Return Me.codCtaCteField
            End Get
            Set
                Me.codCtaCteField = value
            End Set
        End Property

        ''' <summary>
        ''' Always serialized, because there is no estadoSpecified. An unassigned status is sent as
        ''' the enum's default member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As EstadoCmpType
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional acceptance type. It appears in the XML only when tipoAcepSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoAcep() As TipoAceptacionSimpleType
            Get
                Return Me.tipoAcepField
            End Get
            Set
                Me.tipoAcepField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoAcepSpecified() As Boolean
            Get
                Return Me.tipoAcepFieldSpecified
            End Get
            Set
                Me.tipoAcepFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Optional full timestamp, gated by fechaHoraAcepSpecified. Without a DataType, it keeps
        ''' the time of day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHoraAcep() As Date
            Get
                Return Me.fechaHoraAcepField
            End Get
            Set
                Me.fechaHoraAcepField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaHoraAcepSpecified() As Boolean
            Get
                Return Me.fechaHoraAcepFieldSpecified
            End Get
            Set
                Me.fechaHoraAcepFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Each MotivoRechazoType becomes a "motivoRechazo" child inside an arrayMotivosRechazo
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("motivoRechazo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMotivosRechazo() As MotivoRechazoType()
            Get
                Return Me.arrayMotivosRechazoField
            End Get
            Set
                Me.arrayMotivosRechazoField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional enum. It is written only when opcionTransferenciaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property opcionTransferencia() As OpcionTransferenciaSimpleType
            Get
                Return Me.opcionTransferenciaField
            End Get
            Set
                Me.opcionTransferenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property opcionTransferenciaSpecified() As Boolean
            Get
                Return Me.opcionTransferenciaFieldSpecified
            End Get
            Set
                Me.opcionTransferenciaFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property infoTransferencia() As InfoTransferenciaType
            Get
                Return Me.infoTransferenciaField
            End Get
            Set
                Me.infoTransferenciaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One tax subtotal entry. All three members are value types with no *Specified flags, so each
    ''' entry always writes codigo, baseImponible and importe, with 0 for any member left unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class SubtotalIVAType

        Private codigoField As Short

        Private baseImponibleField As Decimal

        Private importeField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseImponible() As Decimal
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of the other-taxes list. detalle is the only member that can be omitted (when
    ''' Nothing). The numeric members are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class OtroTributoType

        Private codigoField As Short

        Private detalleField As String

        Private baseImponibleField As Decimal

        Private importeField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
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
        Public Property baseImponible() As Decimal
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One rejection reason. codMotivo is always written. descMotivo and justificacion are omitted
    ''' when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class MotivoRechazoType

        Private codMotivoField As Short

        Private descMotivoField As String

        Private justificacionField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codMotivo() As Short
            Get
                Return Me.codMotivoField
            End Get
            Set
                Me.codMotivoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descMotivo() As String
            Get
                Return Me.descMotivoField
            End Get
            Set
                Me.descMotivoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property justificacion() As String
            Get
                Return Me.justificacionField
            End Get
            Set
                Me.justificacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Models an XML choice: exactly one child element, whose name is chosen by the type of the
    ''' object stored in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class InfoTransferenciaType

        ''' <summary>
        ''' Typed as Object because it can hold either an InfoAgtDptoCltvType or an InfoSCAType.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' On write, an InfoAgtDptoCltvType instance produces an "infoAgtDptoCltv" element and an
        ''' InfoSCAType instance produces "infoSCA". An object of any other type cannot be mapped
        ''' and makes serialization fail. Nothing writes no child. On read, the element name decides
        ''' which type is created.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("infoAgtDptoCltv", GetType(InfoAgtDptoCltvType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("infoSCA", GetType(InfoSCAType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Payload for the "infoSCA" choice. It mixes always-written members with two optional ones
    ''' gated by *Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class InfoSCAType

        ''' <summary>
        ''' No *Specified partner, so this date is always sent, as DateTime.MinValue's date when it
        ''' is never set.
        ''' </summary>
        Private fechaAceptacionFacturaField As Date

        ''' <summary>
        ''' Always written, while CBUValidada below is optional. These two SiNoSimpleType members
        ''' follow different presence rules.
        ''' </summary>
        Private informaCBUReceptorField As SiNoSimpleType

        Private cBUReceptorField As String

        Private cBUValidadaField As SiNoSimpleType

        ''' <summary>
        ''' Gates CBUValidada. It is False until set by the caller or by the serializer on reading
        ''' the element.
        ''' </summary>
        Private cBUValidadaFieldSpecified As Boolean

        Private fechaLecturaSCAField As Date

        Private fechaLecturaSCAFieldSpecified As Boolean

        ''' <summary>
        ''' xs:date mapping: the time of day is dropped when written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaAceptacionFactura() As Date
            Get
                Return Me.fechaAceptacionFacturaField
            End Get
            Set
                Me.fechaAceptacionFacturaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property informaCBUReceptor() As SiNoSimpleType
            Get
                Return Me.informaCBUReceptorField
            End Get
            Set
                Me.informaCBUReceptorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CBUReceptor() As String
            Get
                Return Me.cBUReceptorField
            End Get
            Set
                Me.cBUReceptorField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while CBUValidadaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CBUValidada() As SiNoSimpleType
            Get
                Return Me.cBUValidadaField
            End Get
            Set
                Me.cBUValidadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CBUValidadaSpecified() As Boolean
            Get
                Return Me.cBUValidadaFieldSpecified
            End Get
            Set
                Me.cBUValidadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' No DataType here, so unlike fechaAceptacionFactura this value round-trips as xs:dateTime
        ''' with its time part, and only when fechaLecturaSCASpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaLecturaSCA() As Date
            Get
                Return Me.fechaLecturaSCAField
            End Get
            Set
                Me.fechaLecturaSCAField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaLecturaSCASpecified() As Boolean
            Get
                Return Me.fechaLecturaSCAFieldSpecified
            End Get
            Set
                Me.fechaLecturaSCAFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply envelope: ctaCte and evento are single optional objects, and the three arrays carry
    ''' lists of messages. Any of them can be Nothing after reading a reply that omits the element,
    ''' so callers must check before use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarCtaCteReturnType

        ''' <summary>
        ''' Omitted on write and Nothing after read when absent. No *Specified flag is needed for a
        ''' reference type.
        ''' </summary>
        Private ctaCteField As CuentaCorrienteType

        Private eventoField As CodigoDescripcionType

        ''' <summary>
        ''' Both this list and arrayErrores use the child name "codigoDescripcion". They are told
        ''' apart only by their wrapper elements, arrayObservaciones and arrayErrores.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        ''' <summary>
        ''' Uses a different item type, CodigoDescripcionStringType, and the child name
        ''' "codigoDescripcionString", so its entries are not interchangeable with the other two
        ''' lists.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctaCte() As CuentaCorrienteType
            Get
                Return Me.ctaCteField
            End Get
            Set
                Me.ctaCteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property

        ''' <summary>
        ''' A missing wrapper leaves this Nothing. An empty wrapper yields a zero-length array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Reading it follows the same rules: the wrapper arrayErroresFormato with
        ''' "codigoDescripcionString" children, and Nothing entries skipped on write.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class

End Namespace
