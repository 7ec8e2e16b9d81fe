' Defines the XML data shapes for the wslpg service's certificate operations: three authorization
' requests (primary, withdrawal or transfer, and preexisting deposits), a reply holding errors,
' events, a certificate state and a PDF, and a certificate summary. Each class only stores values:
' every public property wraps one private field, and XmlSerializer reads the attributes to turn
' properties into child elements and back, with no validation or required call order. Data nests
' downward: CgAutorizarPrimariaType holds arrays of CgCTGType and CgCartaPorteFerroviariaType plus
' one CgCalidadType, which holds CgDetalleMuestraAnalisisType rows, and
' CgAutorizarRetiroTransferenciaType holds one CgCertificadoDepositoType. Optional numeric
' elements are controlled by paired Specified flags, while every other value-type property is
' always written. Option Strict Off allows implicit narrowing, so assigning a Double to a Decimal
' property here compiles without a cast.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class CgAutorizarPrimariaType
        
        ''' <summary>
        ''' A Long with no paired Specified flag, so the serializer always writes this element, and
        ''' an object that was never filled sends 0 rather than leaving the element out. The
        ''' Unqualified form used on every element in this document means child elements carry no
        ''' namespace, and only the types themselves sit in the wslpg namespace.
        ''' </summary>
        Private nroActDepositarioField As Long
        
        ''' <summary>
        ''' Each array item becomes its own ctg element placed directly inside the parent element,
        ''' with no wrapper. A two-item array therefore yields two sibling ctg elements, and Nothing
        ''' yields none.
        ''' </summary>
        Private ctgField() As CgCTGType
        
        ''' <summary>
        ''' Serialized the same way as ctg: one cartaPorteFerroviaria element per item and no
        ''' wrapper element. This list and ctg are independent, so either, both or neither may be
        ''' filled.
        ''' </summary>
        Private cartaPorteFerroviariaField() As CgCartaPorteFerroviariaType
        
        ''' <summary>
        ''' A reference type, so leaving it as Nothing makes the serializer omit the element instead
        ''' of writing a placeholder.
        ''' </summary>
        Private descripcionTipoGranoField As String
        
        ''' <summary>
        ''' This Decimal and the money and percentage Decimals that follow have no Specified flags,
        ''' so each is serialized even when zero. XmlSerializer formats them culture-independently
        ''' with a point separator, so 1234.5 is sent as 1234.5 whatever the machine's regional
        ''' settings.
        ''' </summary>
        Private montoAlmacenajeField As Decimal
        
        Private montoAcarreoField As Decimal
        
        Private montoGastosGeneralesField As Decimal
        
        Private montoZarandeoField As Decimal
        
        ''' <summary>
        ''' Stored independently of porcentajeSecadoA. This class enforces no order or range between
        ''' the two, so any such rule must be met by the code that fills the object.
        ''' </summary>
        Private porcentajeSecadoDeField As Decimal
        
        Private porcentajeSecadoAField As Decimal
        
        Private montoSecadoField As Decimal
        
        ''' <summary>
        ''' Held exactly as assigned; nothing in this class multiplies it by a count of points or
        ''' combines it with montoSecado, so any derived totals must be computed before assignment.
        ''' </summary>
        Private montoPorCadaPuntoExcesoField As Decimal
        
        Private montoOtrosField As Decimal
        
        ''' <summary>
        ''' A single nested object. When Nothing, the whole calidad element is omitted; when set,
        ''' its own members are written inside it under CgCalidadType's rules.
        ''' </summary>
        Private calidadField As CgCalidadType
        
        ''' <summary>
        ''' Always written like the other plain Decimals, so a zero here is sent explicitly rather
        ''' than omitted.
        ''' </summary>
        Private pesoNetoMermaVolatilField As Decimal
        
        ''' <summary>
        ''' Omitted from the XML when Nothing, like the other string members.
        ''' </summary>
        Private serviciosFormaDePagoField As String
        
        ''' <summary>
        ''' This value reaches the XML only when serviciosOtrosFieldSpecified is True. Setting
        ''' serviciosOtros to 150.75 alone sends nothing; setting serviciosOtrosSpecified to True as
        ''' well sends 150.75.
        ''' </summary>
        Private serviciosOtrosField As Decimal
        
        ''' <summary>
        ''' Defaults to False, so a new object leaves serviciosOtros out. When a document is read,
        ''' the serializer sets this to True if the element was present.
        ''' </summary>
        Private serviciosOtrosFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional in the same way as serviciosOtros: it is written only while
        ''' serviciosConceptosNoGravadosFieldSpecified is True.
        ''' </summary>
        Private serviciosConceptosNoGravadosField As Decimal
        
        Private serviciosConceptosNoGravadosFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional; it is written only while serviciosPercepcionesIVAFieldSpecified is True, so a
        ''' zero value can still be sent deliberately by setting the flag.
        ''' </summary>
        Private serviciosPercepcionesIVAField As Decimal
        
        Private serviciosPercepcionesIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional; gated by serviciosOtrasPercepcionesFieldSpecified in the same way as the other
        ''' servicios amounts.
        ''' </summary>
        Private serviciosOtrasPercepcionesField As Decimal
        
        Private serviciosOtrasPercepcionesFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroActDepositario() As Long
            Get
                ' DebuggerStepThrough on the class makes the debugger step over this and every
                ' other accessor in the type, so breakpoints belong in the calling code.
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
                ' Returns the stored array reference itself, so changing an item through the
                ' returned array changes this object's content without calling the setter.
                Return Me.ctgField
            End Get
            Set
                ' Stores the caller's array reference, so the caller and this object share one
                ' array after assignment.
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("cartaPorteFerroviaria", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorteFerroviaria() As CgCartaPorteFerroviariaType()
            Get
                ' The same sharing applies as with ctg: the returned array is the one held here.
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
                ' A plain pass-through; the getters and setters in this type neither round, clamp
                ' nor reject values, so negative or oversized amounts are kept exactly as
                ' assigned.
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
                ' Returns the shared nested object. Editing its members changes what this request
                ' serializes.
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
                ' XmlIgnore keeps this flag out of the XML, yet XmlSerializer recognises the
                ' pattern of a member name followed by Specified and consults it to decide whether
                ' serviciosOtros is written.
                Return Me.serviciosOtrosFieldSpecified
            End Get
            Set
                ' Must be set to True by the caller whenever serviciosOtros should be sent,
                ' because assigning the amount does not set the flag.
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
                ' Consulted by the serializer through the name pattern; it must be set explicitly,
                ' since assigning serviciosConceptosNoGravados leaves it unchanged.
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
                ' The same gating applies: False means serviciosPercepcionesIVA is omitted
                ' whatever value it holds.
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
                ' The same gating applies to serviciosOtrasPercepciones; on reading, True signals
                ' that the element was present in the received XML.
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
    Partial Public Class CgCTGType
        
        ''' <summary>
        ''' A Long that is always written. When a document is read and the element is absent, the
        ''' value stays 0, so 0 cannot be told apart from a missing number.
        ''' </summary>
        Private nroCTGField As Long
        
        ''' <summary>
        ''' A String, so any characters, including leading zeros, are kept as given. The rail
        ''' counterpart nroCartaPorte in CgCartaPorteFerroviariaType is a Long instead.
        ''' </summary>
        Private nroCartaDePorteField As String
        
        ''' <summary>
        ''' Always serialized; the drying and cleaning figures below are stored alongside it without
        ''' being derived from it.
        ''' </summary>
        Private pesoNetoConfirmadoDefinitivoField As Decimal
        
        ''' <summary>
        ''' The drying percentage, amount, shrink weight and rate are four separate inputs. This
        ''' class does not compute importeSecado from tarifaSecado or the weights, so keeping them
        ''' consistent is up to the caller.
        ''' </summary>
        Private porcentajeSecadoHumedadField As Decimal
        
        Private importeSecadoField As Decimal
        
        Private pesoNetoMermaSecadoField As Decimal
        
        Private tarifaSecadoField As Decimal
        
        ''' <summary>
        ''' The same applies to the cleaning group: importeZarandeo, pesoNetoMermaZarandeo and
        ''' tarifaZarandeo are stored as assigned, with no cross-checks.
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
    Partial Public Class CgCartaPorteFerroviariaType
        
        ''' <summary>
        ''' Numeric unlike nroCartaDePorte in CgCTGType, so leading zeros are not kept, and the
        ''' largest value it can hold is Long.MaxValue.
        ''' </summary>
        Private nroCartaPorteField As Long
        
        ''' <summary>
        ''' From here on, the members match CgCTGType in name and type, so code that fills one kind
        ''' of entry can fill the other; only the identifying number differs.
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
    Partial Public Class CgCalidadType
        
        ''' <summary>
        ''' A Long that is always written, so 0 is sent if it is left unset.
        ''' </summary>
        Private analisisMuestraField As Long
        
        ''' <summary>
        ''' Always written as well; absence in a received document also leaves 0.
        ''' </summary>
        Private nroBoletinField As Long
        
        ''' <summary>
        ''' A string code, omitted when Nothing.
        ''' </summary>
        Private codGradoField As String
        
        ''' <summary>
        ''' Written only while valorGradoFieldSpecified is True, so the grade value can be left out
        ''' entirely even though Decimal cannot hold Nothing.
        ''' </summary>
        Private valorGradoField As Decimal
        
        ''' <summary>
        ''' Must be set together with valorGrado; the serializer sets it to True on reading when
        ''' valorGrado was present.
        ''' </summary>
        Private valorGradoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike valorGrado and valorFactor, this Decimal has no flag, so it is always sent, zero
        ''' included.
        ''' </summary>
        Private valorContProteicoField As Decimal
        
        ''' <summary>
        ''' Optional, gated by valorFactorFieldSpecified.
        ''' </summary>
        Private valorFactorField As Decimal
        
        ''' <summary>
        ''' False by default, so valorFactor is omitted until this is set to True.
        ''' </summary>
        Private valorFactorFieldSpecified As Boolean
        
        ''' <summary>
        ''' One detalleMuestraAnalisis element per item, directly inside calidad with no wrapper;
        ''' Nothing or an empty array produces no such elements.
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
    Partial Public Class CgDetalleMuestraAnalisisType
        
        ''' <summary>
        ''' Omitted when Nothing; paired with tipoRubro, porcentaje and valor in each analysis row.
        ''' </summary>
        Private descripcionRubroField As String
        
        Private tipoRubroField As CgTipoRubroType
        
        ''' <summary>
        ''' Both Decimals in this row are always written, so a row meant to carry only a percentage
        ''' still sends valor as 0.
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
    Partial Public Class CgAutorizarRetiroTransferenciaType
        
        ''' <summary>
        ''' A nested object; leaving it as Nothing omits the element, and when set, its two Long
        ''' members are always written inside it.
        ''' </summary>
        Private certificadoDepositoField As CgCertificadoDepositoType
        
        ''' <summary>
        ''' Always written, 0 included, like the same-named member of CgAutorizarPrimariaType.
        ''' </summary>
        Private nroActDepositarioField As Long
        
        ''' <summary>
        ''' Sent only when cuitReceptorFieldSpecified is True. Leaving the flag False is how the
        ''' receptor is omitted, since a bare Long would otherwise be written as 0.
        ''' </summary>
        Private cuitReceptorField As Long
        
        ''' <summary>
        ''' Defaults to False; the caller must set it alongside cuitReceptor.
        ''' </summary>
        Private cuitReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String, so any leading zeros in the number are kept; it is omitted when Nothing.
        ''' </summary>
        Private nroCartaPorteAUtilizarField As String
        
        ''' <summary>
        ''' Free text, omitted when Nothing; nothing here limits its length.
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
    Partial Public Class CgCertificadoDepositoType
        
        ''' <summary>
        ''' Always written; a default object sends 0.
        ''' </summary>
        Private coeCertificadoDepositoField As Long
        
        ''' <summary>
        ''' A Long, so only whole numbers fit: 1500.5 cannot be held here, while pesoNeto in
        ''' CgAutorizarPreexistenteType is a Decimal and can.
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
    Partial Public Class CgAutorizarPreexistenteType
        
        ''' <summary>
        ''' An Integer, limited to 2,147,483,647, unlike the Long identifiers elsewhere in this
        ''' document.
        ''' </summary>
        Private nroPlantaField As Integer
        
        ''' <summary>
        ''' An Integer code that is always written; this class does not restrict its range.
        ''' </summary>
        Private tipoCertificadoDepositoPreexistenteField As Integer
        
        ''' <summary>
        ''' Always written; reading a document without this element leaves 0.
        ''' </summary>
        Private nroCertificadoDepositoPreexistenteField As Long
        
        Private cacCertificadoDepositoPreexistenteField As Long
        
        ''' <summary>
        ''' Serialized with DataType date, so only the calendar date is written and any time of day
        ''' is dropped: a value holding 14:30 is sent as its date alone.
        ''' </summary>
        Private fechaEmisionCertificadoDepositoPreexistenteField As Date
        
        ''' <summary>
        ''' A Decimal, so fractional weights are kept, unlike the Long pesoNeto in
        ''' CgCertificadoDepositoType.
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
                ' A value read back from XML carries no time of day, because the date-only form
                ' discards it.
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
    Partial Public Class CgSolicitarAnulacionReturnType
        
        ''' <summary>
        ''' XmlArray plus XmlArrayItem produce a wrapper: three items become an errores element
        ''' containing three error elements. IsNullable False makes the serializer skip Nothing
        ''' entries instead of writing nil markers.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Uses the same item name, error, as errores but inside its own erroresFormato wrapper, so
        ''' the two lists stay separate on reading.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Items are written as evento elements inside an eventos wrapper; when Nothing, the
        ''' wrapper is omitted.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' A single nested object, omitted when Nothing and left as Nothing when absent from a
        ''' received document.
        ''' </summary>
        Private estadoCertificadoField As LpgEstadoCertificadoType
        
        ''' <summary>
        ''' Carried in the XML as base64 text and decoded back to raw bytes on reading, so three
        ''' bytes travel as four base64 characters.
        ''' </summary>
        Private pdfField() As Byte
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Returns the stored array without copying it, so the caller can see, and change,
                ' the received entries.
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
                ' Returns the decoded byte array itself, ready to be written out unchanged; it is
                ' Nothing when the document had no pdf element.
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
    Partial Public Class CgCertificadoType
        
        ''' <summary>
        ''' Always written and always read as a number; an absent element leaves 0.
        ''' </summary>
        Private coeField As Long
        
        ''' <summary>
        ''' Held as assigned; its XML form follows CgTipoCertificadoType's own mapping.
        ''' </summary>
        Private tipoCertificadoField As CgTipoCertificadoType
        
        ''' <summary>
        ''' A Long, so any letters or separators in the value cannot be represented here.
        ''' </summary>
        Private campaniaField As Long
        
        ''' <summary>
        ''' Both tax identifiers are Longs with no Specified flags, so each is always sent, 0
        ''' included.
        ''' </summary>
        Private cuitDepositanteField As Long
        
        Private cuitDepositarioField As Long
        
        ''' <summary>
        ''' An Integer, matching nroPlanta in CgAutorizarPreexistenteType.
        ''' </summary>
        Private nroPlantaField As Integer
        
        ''' <summary>
        ''' A Long in whole kilos. When it is read back, 0 may mean either zero kilos or a missing
        ''' element, since no flag records presence.
        ''' </summary>
        Private kilosDisponiblesField As Long
        
        ''' <summary>
        ''' A numeric code that is always written; it carries no grain description, unlike
        ''' descripcionTipoGrano on the primary authorization.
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
