' Defines the data classes that XmlSerializer maps to and from the XML messages of a web service.
' The classes do no calculation: each private field sits behind a public property with a plain Get
' and Set. Outgoing data goes from caller-filled objects into XML through the attributes on each
' property, and incoming XML is read back into the same shapes. The types nest:
' CgAutorizarPrimariaType holds arrays of CgCTGType and CgCartaPorteFerroviariaType rows plus one
' CgCalidadType, which holds CgDetalleMuestraAnalisisType rows, and
' CgAutorizarRetiroTransferenciaType holds a CgCertificadoDepositoType. For an optional numeric
' element to be written, the caller must set both the value and its paired Specified flag.
Imports WSAFIPFE.lpgAFIPTest

Namespace lpgAFIPTest

''' <summary>
''' Every class in this file carries this same attribute set. XmlType places the type in the service
''' namespace, but each property uses the Unqualified form, so child elements are written with no
''' namespace at all. DebuggerStepThrough makes the debugger step over the property bodies.
''' Serializable lets runtime serialization copy the private fields, the Specified flags included.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgAutorizarPrimariaType
    
    ''' <summary>
    ''' Long is a value type with no empty state, and this element has no Specified partner, so an
    ''' unset instance is still serialized with the value 0.
    ''' </summary>
    Private nroActDepositarioField As Long
    
    ''' <summary>
    ''' Because of XmlElement("ctg") on the property, each array item is written as its own
    ''' &lt;ctg&gt; sibling directly inside the parent, with no wrapper element; two items give two
    ''' &lt;ctg&gt; elements, and Nothing gives none. On read, the serializer builds the array from
    ''' however many &lt;ctg&gt; elements appear.
    ''' </summary>
    Private ctgField() As CgCTGType
    
    ''' <summary>
    ''' Mapped the same way as ctg, as repeated &lt;cartaPorteFerroviaria&gt; siblings. Nothing in
    ''' this class makes the two arrays exclusive, so both, one or neither may be filled.
    ''' </summary>
    Private cartaPorteFerroviariaField() As CgCartaPorteFerroviariaType
    
    ''' <summary>
    ''' A reference-typed element: when the value is Nothing the serializer leaves the element out,
    ''' while an empty string writes an empty element.
    ''' </summary>
    Private descripcionTipoGranoField As String
    
    ''' <summary>
    ''' The monto* Decimal amounts have no Specified flags, so each one is written on every
    ''' serialization, as 0 when never set. Decimal keeps exact base-10 digits, and XmlSerializer
    ''' writes it with invariant formatting, e.g. 1234.5 becomes "1234.5" whatever the machine
    ''' culture.
    ''' </summary>
    Private montoAlmacenajeField As Decimal
    
    Private montoAcarreoField As Decimal
    
    Private montoGastosGeneralesField As Decimal
    
    Private montoZarandeoField As Decimal
    
    ''' <summary>
    ''' porcentajeSecadoDe and porcentajeSecadoA are stored and written exactly as given; the class
    ''' does not compare or relate them.
    ''' </summary>
    Private porcentajeSecadoDeField As Decimal
    
    Private porcentajeSecadoAField As Decimal
    
    Private montoSecadoField As Decimal
    
    Private montoPorCadaPuntoExcesoField As Decimal
    
    Private montoOtrosField As Decimal
    
    ''' <summary>
    ''' A nested object: Nothing omits the whole &lt;calidad&gt; element, while a non-null instance
    ''' is written as a child element built from the CgCalidadType mappings.
    ''' </summary>
    Private calidadField As CgCalidadType
    
    ''' <summary>
    ''' Like the monto* fields, this Decimal has no Specified partner and is written even when it
    ''' holds 0.
    ''' </summary>
    Private pesoNetoMermaVolatilField As Decimal
    
    ''' <summary>
    ''' A string, so it is omitted when Nothing, like descripcionTipoGrano.
    ''' </summary>
    Private serviciosFormaDePagoField As String
    
    ''' <summary>
    ''' This element is optional on the wire. Setting serviciosOtros to 12.5 alone writes nothing,
    ''' because serviciosOtrosFieldSpecified is still False; only once serviciosOtrosSpecified is
    ''' True does &lt;serviciosOtros&gt;12.5&lt;/serviciosOtros&gt; appear.
    ''' </summary>
    Private serviciosOtrosField As Decimal
    
    ''' <summary>
    ''' Backs serviciosOtrosSpecified. XmlSerializer sets it to True on read when the element is
    ''' present, so a 0 read from XML can be told apart from an element that was absent.
    ''' </summary>
    Private serviciosOtrosFieldSpecified As Boolean
    
    ''' <summary>
    ''' Optional in the same way as serviciosOtros, gated by
    ''' serviciosConceptosNoGravadosFieldSpecified.
    ''' </summary>
    Private serviciosConceptosNoGravadosField As Decimal
    
    Private serviciosConceptosNoGravadosFieldSpecified As Boolean
    
    ''' <summary>
    ''' Optional, gated by serviciosPercepcionesIVAFieldSpecified; a value set without the flag is
    ''' silently left out of the request.
    ''' </summary>
    Private serviciosPercepcionesIVAField As Decimal
    
    Private serviciosPercepcionesIVAFieldSpecified As Boolean
    
    ''' <summary>
    ''' The last of the four optional servicios* amounts, gated by
    ''' serviciosOtrasPercepcionesFieldSpecified.
    ''' </summary>
    Private serviciosOtrasPercepcionesField As Decimal
    
    Private serviciosOtrasPercepcionesFieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroActDepositario() As Long
        Get
            Return Me.nroActDepositarioField
        End Get
        Set
            Me.nroActDepositarioField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ctg", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property ctg() As CgCTGType()
        Get
            Return Me.ctgField
        End Get
        Set
            ' The setter stores the array reference itself, so the caller and this object share
            ' one array, and later changes to its items show up at serialization time.
            Me.ctgField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("cartaPorteFerroviaria", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cartaPorteFerroviaria() As CgCartaPorteFerroviariaType()
        Get
            Return Me.cartaPorteFerroviariaField
        End Get
        Set
            Me.cartaPorteFerroviariaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property descripcionTipoGrano() As String
        Get
            Return Me.descripcionTipoGranoField
        End Get
        Set
            Me.descripcionTipoGranoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property montoAlmacenaje() As Decimal
        Get
            Return Me.montoAlmacenajeField
        End Get
        Set
            Me.montoAlmacenajeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property montoAcarreo() As Decimal
        Get
            Return Me.montoAcarreoField
        End Get
        Set
            Me.montoAcarreoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property montoGastosGenerales() As Decimal
        Get
            Return Me.montoGastosGeneralesField
        End Get
        Set
            Me.montoGastosGeneralesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property montoZarandeo() As Decimal
        Get
            Return Me.montoZarandeoField
        End Get
        Set
            Me.montoZarandeoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property porcentajeSecadoDe() As Decimal
        Get
            Return Me.porcentajeSecadoDeField
        End Get
        Set
            Me.porcentajeSecadoDeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property porcentajeSecadoA() As Decimal
        Get
            Return Me.porcentajeSecadoAField
        End Get
        Set
            Me.porcentajeSecadoAField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property montoSecado() As Decimal
        Get
            Return Me.montoSecadoField
        End Get
        Set
            Me.montoSecadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property montoPorCadaPuntoExceso() As Decimal
        Get
            Return Me.montoPorCadaPuntoExcesoField
        End Get
        Set
            Me.montoPorCadaPuntoExcesoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property montoOtros() As Decimal
        Get
            Return Me.montoOtrosField
        End Get
        Set
            Me.montoOtrosField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property calidad() As CgCalidadType
        Get
            Return Me.calidadField
        End Get
        Set
            Me.calidadField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNetoMermaVolatil() As Decimal
        Get
            Return Me.pesoNetoMermaVolatilField
        End Get
        Set
            Me.pesoNetoMermaVolatilField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property serviciosFormaDePago() As String
        Get
            Return Me.serviciosFormaDePagoField
        End Get
        Set
            Me.serviciosFormaDePagoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property serviciosOtros() As Decimal
        Get
            Return Me.serviciosOtrosField
        End Get
        Set
            Me.serviciosOtrosField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property serviciosOtrosSpecified() As Boolean
        Get
            ' XmlIgnore keeps the flag itself out of the XML. The serializer links it to
            ' serviciosOtros only by the "<name>Specified" naming convention, so renaming either
            ' property breaks that link.
            Return Me.serviciosOtrosFieldSpecified
        End Get
        Set
            Me.serviciosOtrosFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property serviciosConceptosNoGravados() As Decimal
        Get
            Return Me.serviciosConceptosNoGravadosField
        End Get
        Set
            Me.serviciosConceptosNoGravadosField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property serviciosConceptosNoGravadosSpecified() As Boolean
        Get
            Return Me.serviciosConceptosNoGravadosFieldSpecified
        End Get
        Set
            Me.serviciosConceptosNoGravadosFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property serviciosPercepcionesIVA() As Decimal
        Get
            Return Me.serviciosPercepcionesIVAField
        End Get
        Set
            Me.serviciosPercepcionesIVAField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property serviciosPercepcionesIVASpecified() As Boolean
        Get
            Return Me.serviciosPercepcionesIVAFieldSpecified
        End Get
        Set
            Me.serviciosPercepcionesIVAFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property serviciosOtrasPercepciones() As Decimal
        Get
            Return Me.serviciosOtrasPercepcionesField
        End Get
        Set
            Me.serviciosOtrasPercepcionesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property serviciosOtrasPercepcionesSpecified() As Boolean
        Get
            Return Me.serviciosOtrasPercepcionesFieldSpecified
        End Get
        Set
            Me.serviciosOtrasPercepcionesFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgCTGType
    
    ''' <summary>
    ''' Long with no Specified flag, so it is written as 0 when unset.
    ''' </summary>
    Private nroCTGField As Long
    
    ''' <summary>
    ''' Unlike nroCartaPorte in CgCartaPorteFerroviariaType, which is a Long, this number is text:
    ''' it is written exactly as set, leading zeros included, and omitted when Nothing.
    ''' </summary>
    Private nroCartaDePorteField As String
    
    ''' <summary>
    ''' None of the Decimal fields in this class is optional, so every row writes all eight of them,
    ''' with 0 for any that were left unset.
    ''' </summary>
    Private pesoNetoConfirmadoDefinitivoField As Decimal
    
    Private porcentajeSecadoHumedadField As Decimal
    
    ''' <summary>
    ''' importeSecado, tarifaSecado and pesoNetoMermaSecado are independent stored values; no code
    ''' here derives one from the others, so the caller must keep them consistent.
    ''' </summary>
    Private importeSecadoField As Decimal
    
    Private pesoNetoMermaSecadoField As Decimal
    
    Private tarifaSecadoField As Decimal
    
    ''' <summary>
    ''' The zarandeo triple (importe, merma, tarifa) follows the same pattern as the secado triple
    ''' above and is likewise not computed here.
    ''' </summary>
    Private importeZarandeoField As Decimal
    
    Private pesoNetoMermaZarandeoField As Decimal
    
    Private tarifaZarandeoField As Decimal
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroCTG() As Long
        Get
            Return Me.nroCTGField
        End Get
        Set
            Me.nroCTGField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroCartaDePorte() As String
        Get
            Return Me.nroCartaDePorteField
        End Get
        Set
            Me.nroCartaDePorteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNetoConfirmadoDefinitivo() As Decimal
        Get
            Return Me.pesoNetoConfirmadoDefinitivoField
        End Get
        Set
            Me.pesoNetoConfirmadoDefinitivoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property porcentajeSecadoHumedad() As Decimal
        Get
            Return Me.porcentajeSecadoHumedadField
        End Get
        Set
            Me.porcentajeSecadoHumedadField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property importeSecado() As Decimal
        Get
            Return Me.importeSecadoField
        End Get
        Set
            Me.importeSecadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNetoMermaSecado() As Decimal
        Get
            Return Me.pesoNetoMermaSecadoField
        End Get
        Set
            Me.pesoNetoMermaSecadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tarifaSecado() As Decimal
        Get
            Return Me.tarifaSecadoField
        End Get
        Set
            Me.tarifaSecadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property importeZarandeo() As Decimal
        Get
            Return Me.importeZarandeoField
        End Get
        Set
            Me.importeZarandeoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNetoMermaZarandeo() As Decimal
        Get
            Return Me.pesoNetoMermaZarandeoField
        End Get
        Set
            Me.pesoNetoMermaZarandeoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tarifaZarandeo() As Decimal
        Get
            Return Me.tarifaZarandeoField
        End Get
        Set
            Me.tarifaZarandeoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgCartaPorteFerroviariaType
    
    ''' <summary>
    ''' Holds the same weight and charge fields as CgCTGType, minus the text document number; this
    ''' row is keyed only by a Long number, written as 0 if unset.
    ''' </summary>
    Private nroCartaPorteField As Long
    
    ''' <summary>
    ''' As in CgCTGType, all the Decimals in this row lack Specified flags and are written on every
    ''' serialization.
    ''' </summary>
    Private pesoNetoConfirmadoDefinitivoField As Decimal
    
    Private porcentajeSecadoHumedadField As Decimal
    
    Private importeSecadoField As Decimal
    
    Private pesoNetoMermaSecadoField As Decimal
    
    Private tarifaSecadoField As Decimal
    
    Private importeZarandeoField As Decimal
    
    Private pesoNetoMermaZarandeoField As Decimal
    
    Private tarifaZarandeoField As Decimal
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroCartaPorte() As Long
        Get
            Return Me.nroCartaPorteField
        End Get
        Set
            Me.nroCartaPorteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNetoConfirmadoDefinitivo() As Decimal
        Get
            Return Me.pesoNetoConfirmadoDefinitivoField
        End Get
        Set
            Me.pesoNetoConfirmadoDefinitivoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property porcentajeSecadoHumedad() As Decimal
        Get
            Return Me.porcentajeSecadoHumedadField
        End Get
        Set
            Me.porcentajeSecadoHumedadField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property importeSecado() As Decimal
        Get
            Return Me.importeSecadoField
        End Get
        Set
            Me.importeSecadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNetoMermaSecado() As Decimal
        Get
            Return Me.pesoNetoMermaSecadoField
        End Get
        Set
            Me.pesoNetoMermaSecadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tarifaSecado() As Decimal
        Get
            Return Me.tarifaSecadoField
        End Get
        Set
            Me.tarifaSecadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property importeZarandeo() As Decimal
        Get
            Return Me.importeZarandeoField
        End Get
        Set
            Me.importeZarandeoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNetoMermaZarandeo() As Decimal
        Get
            Return Me.pesoNetoMermaZarandeoField
        End Get
        Set
            Me.pesoNetoMermaZarandeoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tarifaZarandeo() As Decimal
        Get
            Return Me.tarifaZarandeoField
        End Get
        Set
            Me.tarifaZarandeoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgCalidadType
    
    ''' <summary>
    ''' analisisMuestra and nroBoletin are Longs without flags, so both are written even when 0.
    ''' </summary>
    Private analisisMuestraField As Long
    
    Private nroBoletinField As Long
    
    ''' <summary>
    ''' A string code that is omitted when Nothing; valorGrado, below, is controlled separately by
    ''' its own flag.
    ''' </summary>
    Private codGradoField As String
    
    ''' <summary>
    ''' Optional: it is written only when valorGradoSpecified is True, so a grade value set without
    ''' the flag never reaches the XML.
    ''' </summary>
    Private valorGradoField As Decimal
    
    Private valorGradoFieldSpecified As Boolean
    
    ''' <summary>
    ''' Unlike valorGrado and valorFactor, this Decimal has no flag and is written on every
    ''' serialization.
    ''' </summary>
    Private valorContProteicoField As Decimal
    
    ''' <summary>
    ''' Optional, gated by valorFactorFieldSpecified; on read that flag shows whether the element
    ''' was actually present.
    ''' </summary>
    Private valorFactorField As Decimal
    
    Private valorFactorFieldSpecified As Boolean
    
    ''' <summary>
    ''' Written as repeated &lt;detalleMuestraAnalisis&gt; siblings with no wrapper; a Nothing array
    ''' writes none of them.
    ''' </summary>
    Private detalleMuestraAnalisisField() As CgDetalleMuestraAnalisisType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property analisisMuestra() As Long
        Get
            Return Me.analisisMuestraField
        End Get
        Set
            Me.analisisMuestraField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroBoletin() As Long
        Get
            Return Me.nroBoletinField
        End Get
        Set
            Me.nroBoletinField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property codGrado() As String
        Get
            Return Me.codGradoField
        End Get
        Set
            Me.codGradoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property valorGrado() As Decimal
        Get
            Return Me.valorGradoField
        End Get
        Set
            Me.valorGradoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property valorGradoSpecified() As Boolean
        Get
            Return Me.valorGradoFieldSpecified
        End Get
        Set
            Me.valorGradoFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property valorContProteico() As Decimal
        Get
            Return Me.valorContProteicoField
        End Get
        Set
            Me.valorContProteicoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property valorFactor() As Decimal
        Get
            Return Me.valorFactorField
        End Get
        Set
            Me.valorFactorField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property valorFactorSpecified() As Boolean
        Get
            Return Me.valorFactorFieldSpecified
        End Get
        Set
            Me.valorFactorFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("detalleMuestraAnalisis", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property detalleMuestraAnalisis() As CgDetalleMuestraAnalisisType()
        Get
            Return Me.detalleMuestraAnalisisField
        End Get
        Set
            ' Stores the caller's array reference, so the caller and this object share one array,
            ' as with ctg.
            Me.detalleMuestraAnalisisField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgDetalleMuestraAnalisisType
    
    Private descripcionRubroField As String
    
    ''' <summary>
    ''' How this element is written depends on the mappings of CgTipoRubroType itself.
    ''' </summary>
    Private tipoRubroField As CgTipoRubroType
    
    ''' <summary>
    ''' porcentaje and valor are separate, non-optional Decimals; neither is computed from the other
    ''' here.
    ''' </summary>
    Private porcentajeField As Decimal
    
    Private valorField As Decimal
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property descripcionRubro() As String
        Get
            Return Me.descripcionRubroField
        End Get
        Set
            Me.descripcionRubroField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tipoRubro() As CgTipoRubroType
        Get
            Return Me.tipoRubroField
        End Get
        Set
            Me.tipoRubroField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property porcentaje() As Decimal
        Get
            Return Me.porcentajeField
        End Get
        Set
            Me.porcentajeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property valor() As Decimal
        Get
            Return Me.valorField
        End Get
        Set
            Me.valorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgAutorizarRetiroTransferenciaType
    
    ''' <summary>
    ''' A nested object, omitted when Nothing; when present it is written as a child element with
    ''' coeCertificadoDeposito and pesoNeto.
    ''' </summary>
    Private certificadoDepositoField As CgCertificadoDepositoType
    
    Private nroActDepositarioField As Long
    
    ''' <summary>
    ''' Optional: the receiver number is written only when cuitReceptorSpecified is True; otherwise
    ''' the element is absent, even if a value was assigned.
    ''' </summary>
    Private cuitReceptorField As Long
    
    ''' <summary>
    ''' Set to True by the serializer when &lt;cuitReceptor&gt; is present in the XML being read.
    ''' </summary>
    Private cuitReceptorFieldSpecified As Boolean
    
    ''' <summary>
    ''' A string, left out when Nothing and written as an empty element when it is an empty string.
    ''' </summary>
    Private nroCartaPorteAUtilizarField As String
    
    ''' <summary>
    ''' Optional through its null state, like every string in this file.
    ''' </summary>
    Private descripcionCausaJudicialField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property certificadoDeposito() As CgCertificadoDepositoType
        Get
            Return Me.certificadoDepositoField
        End Get
        Set
            Me.certificadoDepositoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroActDepositario() As Long
        Get
            Return Me.nroActDepositarioField
        End Get
        Set
            Me.nroActDepositarioField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cuitReceptor() As Long
        Get
            Return Me.cuitReceptorField
        End Get
        Set
            Me.cuitReceptorField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property cuitReceptorSpecified() As Boolean
        Get
            Return Me.cuitReceptorFieldSpecified
        End Get
        Set
            Me.cuitReceptorFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroCartaPorteAUtilizar() As String
        Get
            Return Me.nroCartaPorteAUtilizarField
        End Get
        Set
            Me.nroCartaPorteAUtilizarField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property descripcionCausaJudicial() As String
        Get
            Return Me.descripcionCausaJudicialField
        End Get
        Set
            Me.descripcionCausaJudicialField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgCertificadoDepositoType
    
    ''' <summary>
    ''' Both fields of this class are Longs without flags, so each one is written, as 0 when unset.
    ''' </summary>
    Private coeCertificadoDepositoField As Long
    
    ''' <summary>
    ''' This weight is a Long, so it carries whole numbers only, unlike pesoNeto in
    ''' CgAutorizarPreexistenteType, which is a Decimal.
    ''' </summary>
    Private pesoNetoField As Long
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property coeCertificadoDeposito() As Long
        Get
            Return Me.coeCertificadoDepositoField
        End Get
        Set
            Me.coeCertificadoDepositoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNeto() As Long
        Get
            Return Me.pesoNetoField
        End Get
        Set
            Me.pesoNetoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgAutorizarPreexistenteType
    
    ''' <summary>
    ''' Integer rather than Long; a value outside the Int32 range would fail when the XML is read.
    ''' </summary>
    Private nroPlantaField As Integer
    
    ''' <summary>
    ''' The meaning of each integer value is not defined in this class; it is stored and written as
    ''' given.
    ''' </summary>
    Private tipoCertificadoDepositoPreexistenteField As Integer
    
    Private nroCertificadoDepositoPreexistenteField As Long
    
    Private cacCertificadoDepositoPreexistenteField As Long
    
    ''' <summary>
    ''' The property is mapped with DataType "date", so only the date part is written, in xs:date
    ''' form; a time of day is dropped on write. An unset field writes the Date default, the first
    ''' day of year 1.
    ''' </summary>
    Private fechaEmisionCertificadoDepositoPreexistenteField As Date
    
    ''' <summary>
    ''' A Decimal, so unlike CgCertificadoDepositoType.pesoNeto it can carry fractional weights.
    ''' </summary>
    Private pesoNetoField As Decimal
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroPlanta() As Integer
        Get
            Return Me.nroPlantaField
        End Get
        Set
            Me.nroPlantaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tipoCertificadoDepositoPreexistente() As Integer
        Get
            Return Me.tipoCertificadoDepositoPreexistenteField
        End Get
        Set
            Me.tipoCertificadoDepositoPreexistenteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroCertificadoDepositoPreexistente() As Long
        Get
            Return Me.nroCertificadoDepositoPreexistenteField
        End Get
        Set
            Me.nroCertificadoDepositoPreexistenteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cacCertificadoDepositoPreexistente() As Long
        Get
            Return Me.cacCertificadoDepositoPreexistenteField
        End Get
        Set
            Me.cacCertificadoDepositoPreexistenteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
    Public Property fechaEmisionCertificadoDepositoPreexistente() As Date
        Get
            Return Me.fechaEmisionCertificadoDepositoPreexistenteField
        End Get
        Set
            Me.fechaEmisionCertificadoDepositoPreexistenteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property pesoNeto() As Decimal
        Get
            Return Me.pesoNetoField
        End Get
        Set
            Me.pesoNetoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgSolicitarAnulacionReturnType
    
    ''' <summary>
    ''' A response message. XmlArray with XmlArrayItem("error") reads a wrapper &lt;errores&gt;
    ''' containing &lt;error&gt; children. When the wrapper is absent, the property stays Nothing,
    ''' so check for Nothing before looping.
    ''' </summary>
    Private erroresField() As LpgCodigoDescripcionType
    
    ''' <summary>
    ''' Uses the same item name "error" as errores but a different wrapper, &lt;erroresFormato&gt;,
    ''' so the two lists are kept apart only by their wrapper.
    ''' </summary>
    Private erroresFormatoField() As LpgCodigoDescripcionType
    
    ''' <summary>
    ''' The wrapper is &lt;eventos&gt; with &lt;evento&gt; items. IsNullable False means a Nothing
    ''' entry in the array is not written as a nil element.
    ''' </summary>
    Private eventosField() As LpgCodigoDescripcionType
    
    ''' <summary>
    ''' Holds the certificate state returned by the service; it stays Nothing if the element is
    ''' missing from the response.
    ''' </summary>
    Private estadoCertificadoField As LpgEstadoCertificadoType
    
    ''' <summary>
    ''' Mapped as base64Binary: the element text is base64 and is decoded into these raw bytes on
    ''' read; a missing element leaves the field Nothing.
    ''' </summary>
    Private pdfField() As Byte
    
    '''<remarks/>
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
    
    '''<remarks/>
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
    
    '''<remarks/>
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property estadoCertificado() As LpgEstadoCertificadoType
        Get
            Return Me.estadoCertificadoField
        End Get
        Set
            Me.estadoCertificadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
    Public Property pdf() As Byte()
        Get
            Return Me.pdfField
        End Get
        Set
            Me.pdfField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
Public Class CgCertificadoType
    
    ''' <summary>
    ''' The identifying number of the certificate row; a Long without a flag, so it is written even
    ''' when 0.
    ''' </summary>
    Private coeField As Long
    
    ''' <summary>
    ''' How this element is written depends on the mappings of CgTipoCertificadoType.
    ''' </summary>
    Private tipoCertificadoField As CgTipoCertificadoType
    
    ''' <summary>
    ''' campania, the two cuit numbers and codGrano are Longs written as given; the class does not
    ''' validate their format or range.
    ''' </summary>
    Private campaniaField As Long
    
    Private cuitDepositanteField As Long
    
    Private cuitDepositarioField As Long
    
    Private nroPlantaField As Integer
    
    ''' <summary>
    ''' A whole-number quantity, since it is a Long; no fractional part can be carried.
    ''' </summary>
    Private kilosDisponiblesField As Long
    
    ''' <summary>
    ''' Stored as a Long code; mapping it to a grain description is left to the code that uses this
    ''' class.
    ''' </summary>
    Private codGranoField As Long
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property coe() As Long
        Get
            Return Me.coeField
        End Get
        Set
            Me.coeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tipoCertificado() As CgTipoCertificadoType
        Get
            Return Me.tipoCertificadoField
        End Get
        Set
            Me.tipoCertificadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property campania() As Long
        Get
            Return Me.campaniaField
        End Get
        Set
            Me.campaniaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cuitDepositante() As Long
        Get
            Return Me.cuitDepositanteField
        End Get
        Set
            Me.cuitDepositanteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cuitDepositario() As Long
        Get
            Return Me.cuitDepositarioField
        End Get
        Set
            Me.cuitDepositarioField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nroPlanta() As Integer
        Get
            Return Me.nroPlantaField
        End Get
        Set
            Me.nroPlantaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property kilosDisponibles() As Long
        Get
            Return Me.kilosDisponiblesField
        End Get
        Set
            Me.kilosDisponiblesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property codGrano() As Long
        Get
            Return Me.codGranoField
        End Get
        Set
            Me.codGranoField = value
        End Set
    End Property
End Class

End Namespace
