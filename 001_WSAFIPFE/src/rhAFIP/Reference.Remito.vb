' Defines plain data classes that XmlSerializer turns into, and reads back from, the XML of a
' remito web service. RemitoOutputType wraps a RemitoBaseType, which nests DepositarioType,
' ReceptorComplexType and ViajeType, while the two Consultar…ReturnType classes carry a result
' next to arrays of code and description entries. Every property only reads or writes its private
' backing field, so no logic runs on get or set and every rule comes from the serialization
' attributes. Optional numbers, dates and SiNoSimpleType values are paired with a Boolean
' …Specified property that decides whether the element is written at all. The Object-typed Item
' properties model an XML choice whose element name follows the runtime type of the assigned
' object, so callers must set those flags and choose those types before serializing and test them
' after reading.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIP
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ViajeType
        
        ''' <summary>
        ''' Trip data; a reference-typed member, so Nothing makes XmlSerializer leave the
        ''' transportista element out instead of writing an empty one, which is why it needs no
        ''' Specified flag.
        ''' </summary>
        Private transportistaField As TransportistaComplexType
        
        ''' <summary>
        ''' Has no Specified pair, so it is written on every serialization; an unset field goes out
        ''' as the default Date value rather than being omitted, and because of DataType date only
        ''' the calendar day reaches the XML while the time of day is dropped.
        ''' </summary>
        Private fechaInicioViajeField As Date
        
        ''' <summary>
        ''' Decimal keeps exact decimal digits, so a value such as 12.5 is written as 12.5 with no
        ''' binary rounding; with no Specified pair, an unset distance is still sent, as 0.
        ''' </summary>
        Private distanciaKmField As Decimal
        
        ''' <summary>
        ''' Reference to VehiculoType; Nothing omits the vehiculo element, and any other instance is
        ''' serialized with its own attributes.
        ''' </summary>
        Private vehiculoField As VehiculoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transportista() As TransportistaComplexType
            Get
                ' Returns the stored reference itself, so changing members of the returned object
                ' changes this ViajeType's graph directly.
                Return Me.transportistaField
            End Get
            Set
                Me.transportistaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioViaje() As Date
            Get
                ' After deserialization the value carries midnight as its time, because an xs:date
                ' element has no time part to restore.
                Return Me.fechaInicioViajeField
            End Get
            Set
                Me.fechaInicioViajeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property distanciaKm() As Decimal
            Get
                Return Me.distanciaKmField
            End Get
            Set
                Me.distanciaKmField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vehiculo() As VehiculoType
            Get
                Return Me.vehiculoField
            End Get
            Set
                Me.vehiculoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class TransportistaComplexType
        
        ''' <summary>
        ''' Carrier block made of one country code plus a choice of transport detail; the Integer
        ''' code has no Specified pair, so 0 is written when it is never set.
        ''' </summary>
        Private codPaisTransportistaField As Integer
        
        ''' <summary>
        ''' Typed as Object because it must hold either a TransporteExtranjeroComplexType or a
        ''' TransporteNacionalComplexType, and the two XmlElementAttribute lines on Item decide
        ''' which element name is used.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPaisTransportista() As Integer
            Get
                Return Me.codPaisTransportistaField
            End Get
            Set
                Me.codPaisTransportistaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("transporteExtranjero", GetType(TransporteExtranjeroComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("transporteNacional", GetType(TransporteNacionalComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                ' Worked case: holding a TransporteExtranjeroComplexType writes a
                ' transporteExtranjero element; holding any type not listed on Item, such as a
                ' String, makes serialization throw InvalidOperationException.
                Return Me.itemField
            End Get
            Set
                ' Assigning Nothing writes neither alternative; on read, the element name found in
                ' the XML decides which of the two types is created here, so callers should test
                ' the type with TypeOf before casting.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class TransporteExtranjeroComplexType
        
        ''' <summary>
        ''' Driver and company details used when the carrier is foreign; every member is a String,
        ''' so Nothing omits that element and an empty string writes an empty one.
        ''' </summary>
        Private denomTransportistaField As String
        
        ''' <summary>
        ''' Held as text rather than a number, so leading zeros and non-digit characters pass
        ''' through unchanged.
        ''' </summary>
        Private cedulaConductorField As String
        
        ''' <summary>
        ''' A null first name drops the element, which differs from sending it empty.
        ''' </summary>
        Private nombreConductorField As String
        
        ''' <summary>
        ''' Follows the same null and empty rule as the other strings in this class.
        ''' </summary>
        Private apellidoConductorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denomTransportista() As String
            Get
                Return Me.denomTransportistaField
            End Get
            Set
                Me.denomTransportistaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cedulaConductor() As String
            Get
                Return Me.cedulaConductorField
            End Get
            Set
                Me.cedulaConductorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreConductor() As String
            Get
                Return Me.nombreConductorField
            End Get
            Set
                Me.nombreConductorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellidoConductor() As String
            Get
                Return Me.apellidoConductorField
            End Get
            Set
                Me.apellidoConductorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ReceptorExtranjeroComplexType
        
        ''' <summary>
        ''' One of the three alternatives of ReceptorComplexType.Item, chosen on write when Item
        ''' holds this type and written as a receptorExtranjero element.
        ''' </summary>
        Private denominacionReceptorField As String
        
        Private domicilioReceptorField As String
        
        ''' <summary>
        ''' Long rather than Integer, so values above 2,147,483,647 round-trip; with no Specified
        ''' pair it is always written, as 0 if never set.
        ''' </summary>
        Private cuitDespachanteField As Long
        
        ''' <summary>
        ''' Kept as a String, so the value is sent verbatim with no numeric formatting or loss of
        ''' leading zeros.
        ''' </summary>
        Private codigoAduanaField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denominacionReceptor() As String
            Get
                ' Plain field read; no trimming or validation takes place on either side of the
                ' property.
                Return Me.denominacionReceptorField
            End Get
            Set
                Me.denominacionReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioReceptor() As String
            Get
                Return Me.domicilioReceptorField
            End Get
            Set
                Me.domicilioReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDespachante() As Long
            Get
                Return Me.cuitDespachanteField
            End Get
            Set
                Me.cuitDespachanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoAduana() As String
            Get
                Return Me.codigoAduanaField
            End Get
            Set
                Me.codigoAduanaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ReceptorNacionalComplexType
        
        ''' <summary>
        ''' Alternative of ReceptorComplexType.Item written as a receptorNacional element; none of
        ''' its three numbers has a Specified pair, so all three are always sent.
        ''' </summary>
        Private cuitReceptorField As Long
        
        ''' <summary>
        ''' Integer range caps this at 2,147,483,647; an unset value goes out as 0.
        ''' </summary>
        Private tipoDomReceptorField As Integer
        
        ''' <summary>
        ''' Same rule as tipoDomReceptor: always present in the output, defaulting to 0.
        ''' </summary>
        Private codDomReceptorField As Integer
        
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
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDomReceptor() As Integer
            Get
                Return Me.tipoDomReceptorField
            End Get
            Set
                Me.tipoDomReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomReceptor() As Integer
            Get
                Return Me.codDomReceptorField
            End Get
            Set
                Me.codDomReceptorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ReceptorComplexType
        
        ''' <summary>
        ''' Receiver wrapper: one Long value that is always written, followed by the Item choice
        ''' that carries the receiver's details.
        ''' </summary>
        Private cuitPaisReceptorField As Long
        
        ''' <summary>
        ''' Holds one of ReceptorNacionalComplexType, ReceptorExtranjeroComplexType or
        ''' ReceptorNacionalNoCategComplexType; the three attributes on Item map each type to its
        ''' own element name.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitPaisReceptor() As Long
            Get
                Return Me.cuitPaisReceptorField
            End Get
            Set
                Me.cuitPaisReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("receptorNacional", GetType(ReceptorNacionalComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("receptorExtranjero", GetType(ReceptorExtranjeroComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("receptorNacionalNoCateg", GetType(ReceptorNacionalNoCategComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                ' Worked case: setting Item to a new ReceptorNacionalNoCategComplexType writes a
                ' receptorNacionalNoCateg element; reading a receptorNacional element fills this
                ' with a ReceptorNacionalComplexType, so casting to the wrong alternative fails at
                ' run time.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ReceptorNacionalNoCategComplexType
        
        ''' <summary>
        ''' Third receiver alternative; documento is a Long with no Specified pair, so it is written
        ''' even when 0.
        ''' </summary>
        Private documentoField As Long
        
        ''' <summary>
        ''' Nothing omits the element, while an empty string writes an empty one.
        ''' </summary>
        Private razonSocialField As String
        
        ''' <summary>
        ''' The destination-address parts below are all Strings and are sent exactly as given.
        ''' </summary>
        Private domDestinoCalleField As String
        
        ''' <summary>
        ''' Kept as text, so characters other than digits are accepted and no number parsing takes
        ''' place.
        ''' </summary>
        Private domDestinoNumeroField As String
        
        ''' <summary>
        ''' A String, so leading zeros are preserved.
        ''' </summary>
        Private domDestinoCpField As String
        
        ''' <summary>
        ''' Same null and empty handling as the other address strings.
        ''' </summary>
        Private domDestinoLocField As String
        
        ''' <summary>
        ''' The only Integer among the address members; it is always written, as 0 when unset.
        ''' </summary>
        Private domDestinoIdPciaField As Integer
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property documento() As Long
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCalle() As String
            Get
                Return Me.domDestinoCalleField
            End Get
            Set
                Me.domDestinoCalleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoNumero() As String
            Get
                Return Me.domDestinoNumeroField
            End Get
            Set
                Me.domDestinoNumeroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCp() As String
            Get
                Return Me.domDestinoCpField
            End Get
            Set
                Me.domDestinoCpField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoLoc() As String
            Get
                Return Me.domDestinoLocField
            End Get
            Set
                Me.domDestinoLocField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoIdPcia() As Integer
            Get
                Return Me.domDestinoIdPciaField
            End Get
            Set
                Me.domDestinoIdPciaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class DepositarioType
        
        ''' <summary>
        ''' Depositary block; tipoDepositario has no Specified pair and so is always written, while
        ''' the four numbers after it are optional through their paired flags.
        ''' </summary>
        Private tipoDepositarioField As TipoDepositarioSimpleType
        
        ''' <summary>
        ''' Optional Long: XmlSerializer writes it only when cuitDepositarioFieldSpecified is True,
        ''' so setting just the value sends nothing.
        ''' </summary>
        Private cuitDepositarioField As Long
        
        ''' <summary>
        ''' On read this becomes True only when the element was present, which lets callers tell an
        ''' absent value from a real 0.
        ''' </summary>
        Private cuitDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional in the same way; both rucaEstDepositario and rucaEstDepositarioSpecified must
        ''' be set for the element to appear.
        ''' </summary>
        Private rucaEstDepositarioField As Long
        
        ''' <summary>
        ''' Stays False unless a caller sets it or the element arrives in the XML.
        ''' </summary>
        Private rucaEstDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Declared as Long while codDomOrigen is an Integer, so the two have different ranges even
        ''' though they are set side by side.
        ''' </summary>
        Private tipoDomOrigenField As Long
        
        ''' <summary>
        ''' Controls whether tipoDomOrigen is written; False suppresses the element whatever the
        ''' numeric value is.
        ''' </summary>
        Private tipoDomOrigenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer, limited to 2,147,483,647.
        ''' </summary>
        Private codDomOrigenField As Integer
        
        ''' <summary>
        ''' Paired by name with codDomOrigen; when False the element is skipped on write, and after
        ''' a read False means the element was missing.
        ''' </summary>
        Private codDomOrigenFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDepositario() As TipoDepositarioSimpleType
            Get
                ' Returns the stored value; because no Specified flag exists for this member,
                ' every serialized DepositarioType contains it.
                Return Me.tipoDepositarioField
            End Get
            Set
                Me.tipoDepositarioField = value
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
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML; XmlSerializer finds it by the
                ' name cuitDepositario plus Specified, so renaming either property breaks the
                ' pairing.
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rucaEstDepositario() As Long
            Get
                Return Me.rucaEstDepositarioField
            End Get
            Set
                Me.rucaEstDepositarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rucaEstDepositarioSpecified() As Boolean
            Get
                Return Me.rucaEstDepositarioFieldSpecified
            End Get
            Set
                Me.rucaEstDepositarioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDomOrigen() As Long
            Get
                Return Me.tipoDomOrigenField
            End Get
            Set
                Me.tipoDomOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoDomOrigenSpecified() As Boolean
            Get
                Return Me.tipoDomOrigenFieldSpecified
            End Get
            Set
                Me.tipoDomOrigenFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set
                Me.codDomOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class RemitoBaseType
        
        ''' <summary>
        ''' Main remito payload. Members without a …Specified pair are always written; the optional
        ''' ones need their flag set to True before they reach the XML.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' Short holds from -32768 to 32767; the value is written only when tipoCmpSpecified is
        ''' True.
        ''' </summary>
        Private tipoCmpField As Short
        
        ''' <summary>
        ''' Default False, so a freshly built remito omits tipoCmp.
        ''' </summary>
        Private tipoCmpFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional SiNoSimpleType value, emitted only together with its flag.
        ''' </summary>
        Private esEntregaMostradorField As SiNoSimpleType
        
        ''' <summary>
        ''' Set to True to send esEntregaMostrador; after a read, False means the element was
        ''' absent.
        ''' </summary>
        Private esEntregaMostradorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional SiNoSimpleType value with the same flag rule as esEntregaMostrador.
        ''' </summary>
        Private esMercaderiaEnConsignacionField As SiNoSimpleType
        
        ''' <summary>
        ''' Governs whether esMercaderiaEnConsignacion is written.
        ''' </summary>
        Private esMercaderiaEnConsignacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified pair, so a value of TipoEmisorSimpleType is always written, including its
        ''' default when never assigned.
        ''' </summary>
        Private tipoEmisorField As TipoEmisorSimpleType
        
        ''' <summary>
        ''' Optional Long, sent only when rucaEstEmisorFieldSpecified is True.
        ''' </summary>
        Private rucaEstEmisorField As Long
        
        ''' <summary>
        ''' Becomes True on read only if the element was present.
        ''' </summary>
        Private rucaEstEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always written; an unset value is sent as 0.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        ''' <summary>
        ''' Long with no Specified pair, so it is present in every serialized remito.
        ''' </summary>
        Private cuitTitularField As Long
        
        ''' <summary>
        ''' Nothing omits the depositario element; when present, DepositarioType's own flags decide
        ''' which of its inner numbers appear.
        ''' </summary>
        Private depositarioField As DepositarioType
        
        ''' <summary>
        ''' Nothing omits the receptor element; when present, its Item must be one of the three
        ''' receiver types.
        ''' </summary>
        Private receptorField As ReceptorComplexType
        
        ''' <summary>
        ''' Nothing omits the viaje element altogether.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Null array omits the arrayMercaderia wrapper; an empty array writes the wrapper with no
        ''' children, and each non-null entry becomes one mercaderia child, with null entries
        ''' skipped because IsNullable is False.
        ''' </summary>
        Private arrayMercaderiaField() As MercaderiaType
        
        ''' <summary>
        ''' Optional Long, written only when codRemRedestinarFieldSpecified is True.
        ''' </summary>
        Private codRemRedestinarField As Long
        
        ''' <summary>
        ''' On read it shows whether codRemRedestinar came in the XML, since 0 alone cannot tell.
        ''' </summary>
        Private codRemRedestinarFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as a String and written verbatim; Nothing leaves the element out.
        ''' </summary>
        Private reingresadoField As String
        
        ''' <summary>
        ''' Held as text, so no culture-based number formatting is applied; whatever separator the
        ''' caller puts in the string is sent as is.
        ''' </summary>
        Private importeCotField As String
        
        ''' <summary>
        ''' Free text; an empty string still produces an element, while Nothing does not.
        ''' </summary>
        Private observacionesField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoMovimiento() As TipoMovimientoSimpleType
            Get
                ' Returns the stored value; because no Specified flag exists for it, every
                ' serialized remito carries tipoMovimiento.
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCmp() As Short
            Get
                Return Me.tipoCmpField
            End Get
            Set
                Me.tipoCmpField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoCmpSpecified() As Boolean
            Get
                Return Me.tipoCmpFieldSpecified
            End Get
            Set
                Me.tipoCmpFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esEntregaMostrador() As SiNoSimpleType
            Get
                Return Me.esEntregaMostradorField
            End Get
            Set
                Me.esEntregaMostradorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esEntregaMostradorSpecified() As Boolean
            Get
                Return Me.esEntregaMostradorFieldSpecified
            End Get
            Set
                Me.esEntregaMostradorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esMercaderiaEnConsignacion() As SiNoSimpleType
            Get
                Return Me.esMercaderiaEnConsignacionField
            End Get
            Set
                Me.esMercaderiaEnConsignacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esMercaderiaEnConsignacionSpecified() As Boolean
            Get
                Return Me.esMercaderiaEnConsignacionFieldSpecified
            End Get
            Set
                Me.esMercaderiaEnConsignacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoEmisor() As TipoEmisorSimpleType
            Get
                Return Me.tipoEmisorField
            End Get
            Set
                Me.tipoEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rucaEstEmisor() As Long
            Get
                Return Me.rucaEstEmisorField
            End Get
            Set
                Me.rucaEstEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rucaEstEmisorSpecified() As Boolean
            Get
                Return Me.rucaEstEmisorFieldSpecified
            End Get
            Set
                Me.rucaEstEmisorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitular() As Long
            Get
                Return Me.cuitTitularField
            End Get
            Set
                Me.cuitTitularField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property depositario() As DepositarioType
            Get
                Return Me.depositarioField
            End Get
            Set
                Me.depositarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property receptor() As ReceptorComplexType
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set
                Me.viajeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderia() As MercaderiaType()
            Get
                ' Returns the same array instance, so replacing an element in it changes this
                ' remito's content without calling the setter.
                Return Me.arrayMercaderiaField
            End Get
            Set
                Me.arrayMercaderiaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinar() As Long
            Get
                Return Me.codRemRedestinarField
            End Get
            Set
                Me.codRemRedestinarField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinarSpecified() As Boolean
            Get
                Return Me.codRemRedestinarFieldSpecified
            End Get
            Set
                Me.codRemRedestinarFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property reingresado() As String
            Get
                Return Me.reingresadoField
            End Get
            Set
                Me.reingresadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCot() As String
            Get
                Return Me.importeCotField
            End Get
            Set
                Me.importeCotField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class RemitoOutputType
        
        ''' <summary>
        ''' Remito record as the service returns it: an identifier, the nested RemitoBaseType,
        ''' authorisation data, state and a QR payload, plus optional dates and arrays.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' Optional Long, read and written only together with idReqClienteFieldSpecified.
        ''' </summary>
        Private idReqClienteField As Long
        
        ''' <summary>
        ''' True after a read only when idReqCliente was present in the response.
        ''' </summary>
        Private idReqClienteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always written; Long keeps values beyond the Integer range.
        ''' </summary>
        Private cuitEmisorField As Long
        
        ''' <summary>
        ''' The nested remito keeps all of RemitoBaseType's Specified rules, so a response can leave
        ''' out its optional members.
        ''' </summary>
        Private remitoField As RemitoBaseType
        
        ''' <summary>
        ''' Nothing omits the element; on read it stays Nothing when the response has no
        ''' datosAutAFIP.
        ''' </summary>
        Private datosAutAFIPField As DatosAutAFIPType
        
        ''' <summary>
        ''' Kept as a String, so any state text the response contains is held unchanged.
        ''' </summary>
        Private estadoRemitoField As String
        
        ''' <summary>
        ''' Raw bytes written as base64 text: 3 bytes become 4 characters, and 10 bytes become 16
        ''' characters including padding.
        ''' </summary>
        Private qrField() As Byte
        
        ''' <summary>
        ''' Null omits the arrayLeyendas wrapper; each non-null entry is written as one leyenda
        ''' child.
        ''' </summary>
        Private arrayLeyendasField() As LeyendaType
        
        ''' <summary>
        ''' Same array rules as arrayLeyendas, with each entry written as a contingencia child.
        ''' </summary>
        Private arrayContingenciasField() As ContingenciaType
        
        ''' <summary>
        ''' xs:date value, so only the day survives; it is written only when fechaAutFieldSpecified
        ''' is True.
        ''' </summary>
        Private fechaAutField As Date
        
        ''' <summary>
        ''' After a read, False means the response had no fechaAut and the date field holds its
        ''' default.
        ''' </summary>
        Private fechaAutFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional date with the same day-only precision as fechaAut.
        ''' </summary>
        Private fechaRecField As Date
        
        ''' <summary>
        ''' Controls whether fechaRec is written and reports whether it was read.
        ''' </summary>
        Private fechaRecFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idReqCliente() As Long
            Get
                Return Me.idReqClienteField
            End Get
            Set
                Me.idReqClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqClienteSpecified() As Boolean
            Get
                Return Me.idReqClienteFieldSpecified
            End Get
            Set
                Me.idReqClienteFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoBaseType
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAutAFIP() As DatosAutAFIPType
            Get
                Return Me.datosAutAFIPField
            End Get
            Set
                Me.datosAutAFIPField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoRemito() As String
            Get
                Return Me.estadoRemitoField
            End Get
            Set
                Me.estadoRemitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property qr() As Byte()
            Get
                ' Returns the stored byte array itself rather than a copy, so changes to it change
                ' this object.
                Return Me.qrField
            End Get
            Set
                Me.qrField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("leyenda", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayLeyendas() As LeyendaType()
            Get
                Return Me.arrayLeyendasField
            End Get
            Set
                Me.arrayLeyendasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("contingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayContingencias() As ContingenciaType()
            Get
                Return Me.arrayContingenciasField
            End Get
            Set
                Me.arrayContingenciasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaAut() As Date
            Get
                Return Me.fechaAutField
            End Get
            Set
                Me.fechaAutField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaAutSpecified() As Boolean
            Get
                Return Me.fechaAutFieldSpecified
            End Get
            Set
                Me.fechaAutFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaRec() As Date
            Get
                Return Me.fechaRecField
            End Get
            Set
                Me.fechaRecField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaRecSpecified() As Boolean
            Get
                Return Me.fechaRecFieldSpecified
            End Get
            Set
                Me.fechaRecFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarCodigoDescripcionReturnType
        
        ''' <summary>
        ''' Lookup result: a list of code and description entries plus two separate error lists; any
        ''' of the three may be Nothing after a read if its wrapper element was absent, so callers
        ''' should check before iterating.
        ''' </summary>
        Private arrayCodigoDescripcionField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Holds CodigoDescripcionStringType entries, written as codigoDescripcionString children
        ''' under an arrayErroresFormato wrapper.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Uses the same child name, codigoDescripcion, as arrayCodigoDescripcion; the different
        ''' wrapper names keep the two lists apart in the XML.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigoDescripcion() As CodigoDescripcionType()
            Get
                ' The array is returned as stored; an empty wrapper on read gives an empty array,
                ' while a missing wrapper leaves Nothing.
                Return Me.arrayCodigoDescripcionField
            End Get
            Set
                Me.arrayCodigoDescripcionField = value
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ConsultarRemitoReturnType
        
        ''' <summary>
        ''' Query result for one remito; remitoOutput is Nothing when the response carries no such
        ''' element, so callers should check it before reading any nested member.
        ''' </summary>
        Private remitoOutputField As RemitoOutputType
        
        ''' <summary>
        ''' Single code and description entry; Nothing omits the evento element.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Observations list; null omits the wrapper, and each non-null entry is written as a
        ''' codigoDescripcion child.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Error list with the same child name as arrayObservaciones, told apart only by its
        ''' wrapper element.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors use the String-based entry type and the codigoDescripcionString child
        ''' name.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitoOutput() As RemitoOutputType
            Get
                ' Returns the stored reference; on read it is Nothing unless the response
                ' contained remitoOutput.
                Return Me.remitoOutputField
            End Get
            Set
                Me.remitoOutputField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
