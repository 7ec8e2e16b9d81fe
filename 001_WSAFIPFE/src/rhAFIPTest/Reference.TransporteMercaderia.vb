' Defines the XML-serializable classes whose instances form the bodies of requests and replies for
' a SOAP service, plus the argument classes handed to callers when its asynchronous operations
' finish. Each data class keeps its values in private fields behind plain properties. The
' System.Xml.Serialization attributes on those properties decide element names, array wrappers,
' which elements are optional and which runtime type maps to which element. Larger messages are
' built by nesting: VehiculoType wraps either AutomotorType or FerroviarioType, ContingenciaType
' holds MercaderiaKgType entries, and the two reply classes share their result, event and message
' members. Each completed-event-argument class keeps the raw result array of one operation and
' hands out its first item, cast to the reply class, only after checking for an error or
' cancellation.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIPTest
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class TransporteNacionalComplexType
        
        ''' <summary>
        ''' Holds two optional numeric identifiers. Each Long value is paired with a Boolean flag so
        ''' that an unset identifier can be left out of the XML instead of being sent as 0. Long is
        ''' used because values above 2,147,483,647 do not fit in Integer.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' Backs cuitTransportistaSpecified. XmlSerializer pairs a property named X with a Boolean
        ''' property named XSpecified, and while this flag is False the cuitTransportista element is
        ''' not written, whatever the Long holds. The flag starts False, so a caller that sets only
        ''' cuitTransportista sends nothing for it.
        ''' </summary>
        Private cuitTransportistaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Follows the same value-plus-flag pattern as the carrier identifier, gated by
        ''' cuitConductorFieldSpecified below.
        ''' </summary>
        Private cuitConductorField As Long
        
        ''' <summary>
        ''' Starts False and must be set True alongside cuitConductor for that element to appear in
        ''' the output.
        ''' </summary>
        Private cuitConductorFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                ' Returns the stored value even when the matching flag is False, so after reading
                ' XML that lacked the element this yields 0 rather than an absent marker; check
                ' cuitTransportistaSpecified first.
                Return Me.cuitTransportistaField
            End Get
            Set
                ' Assigning a value leaves cuitTransportistaSpecified untouched, so the two must
                ' be set together. Example: setting 5 with the flag still False produces XML with
                ' no cuitTransportista element at all.
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTransportistaSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML; the serializer only consults it
                ' to decide whether to emit cuitTransportista.
                Return Me.cuitTransportistaFieldSpecified
            End Get
            Set
                ' During deserialization XmlSerializer sets this to True when the
                ' cuitTransportista element is present, so on incoming data the flag reports
                ' presence.
                Me.cuitTransportistaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitConductor() As Long
            Get
                ' Yields 0 when the element was absent from deserialized XML;
                ' cuitConductorSpecified tells that case apart from a real 0.
                Return Me.cuitConductorField
            End Get
            Set
                Me.cuitConductorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitConductorSpecified() As Boolean
            Get
                Return Me.cuitConductorFieldSpecified
            End Get
            Set
                ' Setting False drops cuitConductor from the next serialization without clearing
                ' the stored value.
                Me.cuitConductorFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class VehiculoType
        
        ''' <summary>
        ''' Holds one of two alternative child elements. The two XmlElement attributes on Item map
        ''' runtime types to element names: an AutomotorType instance is written as automotor and a
        ''' FerroviarioType instance as ferroviario, and reading XML reverses that mapping to pick
        ''' the class to create.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("automotor", GetType(AutomotorType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("ferroviario", GetType(FerroviarioType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                ' After deserialization, test the runtime type with TypeOf ... Is against
                ' AutomotorType and FerroviarioType to learn which element arrived; Nothing means
                ' neither was present.
                Return Me.itemField
            End Get
            Set
                ' The setter takes any Object, but serialization only succeeds for the two mapped
                ' types; assigning, for example, a String compiles yet makes XmlSerializer throw
                ' an InvalidOperationException when the XML is written.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class AutomotorType
        
        ''' <summary>
        ''' Holds one identifier for the vehicle and a list of identifiers under
        ''' arrayDominioAcoplado. A dominioVehiculo left as Nothing is omitted from the XML rather
        ''' than written as an empty element.
        ''' </summary>
        Private dominioVehiculoField As String
        
        ''' <summary>
        ''' Serialized as an arrayDominioAcoplado wrapper element with one identificador child per
        ''' entry, in array order.
        ''' </summary>
        Private arrayDominioAcopladoField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioVehiculo() As String
            Get
                Return Me.dominioVehiculoField
            End Get
            Set
                Me.dominioVehiculoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("identificador", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDominioAcoplado() As String()
            Get
                ' A Nothing array leaves the wrapper element out entirely, while a zero-length
                ' array writes an empty wrapper, so the receiver sees two different documents for
                ' these cases.
                Return Me.arrayDominioAcopladoField
            End Get
            Set
                ' Stores the caller's array reference, so entries changed after assignment and
                ' before serialization are the ones that get written.
                Me.arrayDominioAcopladoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class FerroviarioType
        
        ''' <summary>
        ''' Holds two identifier lists. Both use the same wrapper-plus-identificador layout as
        ''' arrayDominioAcoplado, so the item element name alone does not tell the lists apart; the
        ''' wrapper name does.
        ''' </summary>
        Private arrayIdLocomotoraField() As String
        
        ''' <summary>
        ''' Behaves like arrayIdLocomotoraField: Nothing drops its wrapper, an empty array writes
        ''' the wrapper with no children.
        ''' </summary>
        Private arrayIdVagonField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("identificador", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayIdLocomotora() As String()
            Get
                ' Yields Nothing when the incoming XML had no arrayIdLocomotora element, so guard
                ' loops over it.
                Return Me.arrayIdLocomotoraField
            End Get
            Set
                Me.arrayIdLocomotoraField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("identificador", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayIdVagon() As String()
            Get
                ' Same Nothing case as arrayIdLocomotora; a For Each over a Nothing array raises
                ' NullReferenceException.
                Return Me.arrayIdVagonField
            End Get
            Set
                Me.arrayIdVagonField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class MercaderiaType
        
        ''' <summary>
        ''' Describes one goods line. The first eight members carry no Specified flag, so the
        ''' numeric ones are always written, defaulting to 0, and the strings are written unless
        ''' Nothing. The five Decimal weights after them are optional, each gated by its own
        ''' Specified flag.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' Short holds -32,768 to 32,767; converting a larger value with CShort raises an
        ''' OverflowException instead of wrapping.
        ''' </summary>
        Private codTipoField As Short
        
        ''' <summary>
        ''' A Nothing codComer is omitted from the XML; an empty string writes an empty element.
        ''' </summary>
        Private codComerField As String
        
        Private descComerField As String
        
        ''' <summary>
        ''' Same Short range as codTipo, and likewise always written.
        ''' </summary>
        Private codTipoEmbField As Short
        
        Private cantidadEmbField As Integer
        
        Private codTipoUnidadField As Short
        
        ''' <summary>
        ''' Decimal keeps fractional quantities exact. XmlSerializer writes it in invariant culture,
        ''' so 12.5 goes out as 12.5 whatever the machine's decimal separator is.
        ''' </summary>
        Private cantidadUnidadField As Decimal
        
        ''' <summary>
        ''' Each of the five weights from here on pairs a Decimal with a Boolean: a weight reaches
        ''' the XML only while its flag is True, so a 0 weight that must be sent needs its flag set
        ''' explicitly.
        ''' </summary>
        Private pesoNetoKgField As Decimal
        
        ''' <summary>
        ''' Backs pesoNetoKgSpecified and starts False, so pesoNetoKg is omitted until a caller opts
        ''' in.
        ''' </summary>
        Private pesoNetoKgFieldSpecified As Boolean
        
        Private pesoNetoRecKgField As Decimal
        
        Private pesoNetoRecKgFieldSpecified As Boolean
        
        Private pesoNetoPerKgField As Decimal
        
        Private pesoNetoPerKgFieldSpecified As Boolean
        
        Private pesoNetoRedKgField As Decimal
        
        Private pesoNetoRedKgFieldSpecified As Boolean
        
        Private pesoNetoReiKgField As Decimal
        
        Private pesoNetoReiKgFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                ' Always serialized; with no flag, an unset orden is written as 0.
                ' MercaderiaKgType also has an Integer orden member.
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipo() As Short
            Get
                Return Me.codTipoField
            End Get
            Set
                Me.codTipoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codComer() As String
            Get
                Return Me.codComerField
            End Get
            Set
                Me.codComerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descComer() As String
            Get
                Return Me.descComerField
            End Get
            Set
                Me.descComerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoEmb() As Short
            Get
                Return Me.codTipoEmbField
            End Get
            Set
                Me.codTipoEmbField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadEmb() As Integer
            Get
                Return Me.cantidadEmbField
            End Get
            Set
                Me.cantidadEmbField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoUnidad() As Short
            Get
                Return Me.codTipoUnidadField
            End Get
            Set
                Me.codTipoUnidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadUnidad() As Decimal
            Get
                Return Me.cantidadUnidadField
            End Get
            Set
                Me.cantidadUnidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoKg() As Decimal
            Get
                ' Returns the stored weight even while pesoNetoKgSpecified is False; after reading
                ' XML without the element it reads 0.
                Return Me.pesoNetoKgField
            End Get
            Set
                ' Leaves pesoNetoKgSpecified unchanged. To send 1500.25, assign pesoNetoKg =
                ' 1500.25 and pesoNetoKgSpecified = True; skipping the second step sends no
                ' weight.
                Me.pesoNetoKgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoKgSpecified() As Boolean
            Get
                Return Me.pesoNetoKgFieldSpecified
            End Get
            Set
                ' XmlSerializer sets this to True on input when the pesoNetoKg element was
                ' present.
                Me.pesoNetoKgFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoRecKg() As Decimal
            Get
                ' pesoNetoRecKg, pesoNetoPerKg, pesoNetoRedKg and pesoNetoReiKg each behave like
                ' pesoNetoKg with an independent flag, so any subset of the five weights can
                ' appear in one element.
                Return Me.pesoNetoRecKgField
            End Get
            Set
                Me.pesoNetoRecKgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoRecKgSpecified() As Boolean
            Get
                Return Me.pesoNetoRecKgFieldSpecified
            End Get
            Set
                ' Backs the presence of pesoNetoRecKg both ways: consulted on output, set on
                ' input.
                Me.pesoNetoRecKgFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoPerKg() As Decimal
            Get
                Return Me.pesoNetoPerKgField
            End Get
            Set
                Me.pesoNetoPerKgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoPerKgSpecified() As Boolean
            Get
                Return Me.pesoNetoPerKgFieldSpecified
            End Get
            Set
                ' Must be True for pesoNetoPerKg to be written, even when the stored weight is
                ' nonzero.
                Me.pesoNetoPerKgFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoRedKg() As Decimal
            Get
                Return Me.pesoNetoRedKgField
            End Get
            Set
                Me.pesoNetoRedKgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoRedKgSpecified() As Boolean
            Get
                Return Me.pesoNetoRedKgFieldSpecified
            End Get
            Set
                ' Must be True for pesoNetoRedKg to be written, even when the stored weight is
                ' nonzero.
                Me.pesoNetoRedKgFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoReiKg() As Decimal
            Get
                Return Me.pesoNetoReiKgField
            End Get
            Set
                Me.pesoNetoReiKgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoReiKgSpecified() As Boolean
            Get
                Return Me.pesoNetoReiKgFieldSpecified
            End Get
            Set
                ' Setting False drops pesoNetoReiKg from the next serialization without resetting
                ' the stored value.
                Me.pesoNetoReiKgFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class DatosAutAFIPType
        
        ''' <summary>
        ''' Holds four members that are always written, none optional: two Long numbers and two
        ''' dates. Because Long and Date cannot be Nothing, an unset member goes out as 0 or as
        ''' Date's default value rather than being omitted.
        ''' </summary>
        Private nroRemitoField As Long
        
        Private codAutorizacionField As Long
        
        ''' <summary>
        ''' DataType date makes XmlSerializer write only the calendar date as xs:date. Any time of
        ''' day on the Date is dropped on output, and an incoming value arrives with its time at
        ''' midnight.
        ''' </summary>
        Private fechaEmisionField As Date
        
        Private fechaVencimientoField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRemito() As Long
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codAutorizacion() As Long
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                ' Returns whatever time component was assigned, even though only the date part
                ' survives serialization.
                Return Me.fechaEmisionField
            End Get
            Set
                ' No check that this date is not later than fechaVencimiento; the setter stores
                ' any Date.
                Me.fechaEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimiento() As Date
            Get
                Return Me.fechaVencimientoField
            End Get
            Set
                Me.fechaVencimientoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class LeyendaType
        
        ''' <summary>
        ''' Carries a code, a text and a grupo value of type GrupoSimpleType, all plain elements
        ''' with no Specified flags. codLeyenda is always written and is 0 when unset.
        ''' </summary>
        Private codLeyendaField As Integer
        
        Private descripcionField As String
        
        Private grupoField As GrupoSimpleType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLeyenda() As Integer
            Get
                Return Me.codLeyendaField
            End Get
            Set
                Me.codLeyendaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                ' A Nothing descripcion is left out of the XML; an empty string writes an empty
                ' element.
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property grupo() As GrupoSimpleType
            Get
                Return Me.grupoField
            End Get
            Set
                Me.grupoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class ContingenciaType
        
        ''' <summary>
        ''' Groups a Short type code, a date, a list of per-line weights and free text. The date
        ''' uses xs:date, so only its calendar part is sent.
        ''' </summary>
        Private codTipoContingenciaField As Short
        
        Private fechaField As Date
        
        ''' <summary>
        ''' Each MercaderiaKgType entry is written as a recepcionMercaderia child of the
        ''' arrayMercaderiaPerdida wrapper, not under its type name; code that reads or builds this
        ''' XML by other means must use that item name.
        ''' </summary>
        Private arrayMercaderiaPerdidaField() As MercaderiaKgType
        
        Private observacionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoContingencia() As Short
            Get
                Return Me.codTipoContingenciaField
            End Get
            Set
                Me.codTipoContingenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderiaPerdida() As MercaderiaKgType()
            Get
                ' A Nothing array omits the wrapper; an empty array sends it with no children.
                Return Me.arrayMercaderiaPerdidaField
            End Get
            Set
                Me.arrayMercaderiaPerdidaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observacion() As String
            Get
                ' A Nothing observacion is omitted from the XML.
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class MercaderiaKgType
        
        ''' <summary>
        ''' Holds a line number and one weight, both always written because neither has a Specified
        ''' flag; an unset weight goes out as 0.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' The element name comes from the property name, so this is pesoNetoKG with an upper-case
        ''' G, unlike pesoNetoKg in MercaderiaType. XML names are case-sensitive, so renaming either
        ''' property changes which element is written and which one is read back.
        ''' </summary>
        Private pesoNetoKGField As Decimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoKG() As Decimal
            Get
                Return Me.pesoNetoKGField
            End Get
            Set
                Me.pesoNetoKGField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class OperacionReturnType
        
        ''' <summary>
        ''' Reply shape holding a Long codRemito followed by the same resultado, evento and three
        ''' message arrays that RemitoReturnType carries. Nothing here checks that those members
        ''' agree with each other; callers read each one on its own.
        ''' </summary>
        Private codRemitoField As Long
        
        Private resultadoField As ResultadoSimpleType
        
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Observations and general errors share one item type and are each written as
        ''' codigoDescripcion; format errors use CodigoDescripcionStringType items named
        ''' codigoDescripcionString.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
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
        Public Property resultado() As ResultadoSimpleType
            Get
                ' Holds a ResultadoSimpleType value taken as it was received.
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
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
                ' Nothing when the reply had no arrayObservaciones element, so test for Nothing
                ' before looping.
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
                ' A For Each over this property raises NullReferenceException when the reply
                ' carried no arrayErrores element.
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
                ' Entries are CodigoDescripcionStringType, a different item type from the other
                ' two lists, so code that gathers every error must read this array as well as
                ' arrayErrores.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class RemitoReturnType
        
        ''' <summary>
        ''' Reply shape with remitoOutput of type RemitoOutputType in the place OperacionReturnType
        ''' gives to codRemito, followed by the same resultado, evento and message members. Code
        ''' that handles the common members of both reply types needs a path for each class.
        ''' </summary>
        Private remitoOutputField As RemitoOutputType
        
        Private resultadoField As ResultadoSimpleType
        
        Private eventoField As CodigoDescripcionType
        
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitoOutput() As RemitoOutputType
            Get
                ' Nothing when the reply had no remitoOutput element; check before dereferencing
                ' it.
                Return Me.remitoOutputField
            End Get
            Set
                Me.remitoOutputField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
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
                ' Same Nothing case as the other message arrays; guard before looping.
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Partial Public Class AuthRequestType
        
        ''' <summary>
        ''' Authentication block: two strings plus the Long cuitRepresentada, all plain elements
        ''' with no Specified flags.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        Private cuitRepresentadaField As Long
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                ' A Nothing token is left out of the XML instead of being sent empty.
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                ' A Nothing sign is likewise omitted from the output.
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRepresentada() As Long
            Get
                ' Always written; left unset it goes out as 0.
                Return Me.cuitRepresentadaField
            End Get
            Set
                Me.cuitRepresentadaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Carries the outcome of one asynchronous dummy call. It keeps the raw result array, while
        ''' error, cancellation and user state live in the AsyncCompletedEventArgs base.
        ''' DebuggerStepThrough makes the debugger step over these members.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create an instance.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores these three values and exposes them as Error, Cancelled and
            ' UserState.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference as given; only its first element is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
                ' cancelled, or a TargetInvocationException wrapping Error when it failed, so
                ' Result never returns a value for an unsuccessful call. Running it first means a
                ' failed call reports its own exception rather than whatever the array holds.
                Me.RaiseExceptionIfNecessary
                ' Reads index 0 only; CType throws InvalidCastException if that element is not a
                ' DummyResponseType.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class generarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure as dummyCompletedEventArgs, with Result typed as RemitoReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                ' Throws for a cancelled or failed call before touching the array; check Cancelled
                ' and Error first, or catch, when reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class autorizarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure, with Result typed as OperacionReturnType, as in the anular,
        ''' registrarRecepcion, modificarViaje and informarContingencia argument classes below.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                ' Reading Result after a failed call raises TargetInvocationException; the
                ' original exception is its InnerException and is also available as Error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class anularRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure and reply type as autorizarRemitoCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                ' Throws on cancellation or error before the cast is attempted.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class emitirRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure; Result is a RemitoReturnType, as in generarRemitoCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' An InvalidCastException here means the array's first item was not a
                ' RemitoReturnType, separate from the error and cancellation checks above.
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class registrarRecepcionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure, with Result typed as OperacionReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class modificarViajeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure, with Result typed as OperacionReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class informarContingenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure, with Result typed as OperacionReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarUltimoRemitoEmitidoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure; Result is a ConsultarRemitoReturnType, the type
        ''' consultarRemitoCompletedEventArgs also exposes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure, with Result typed as ConsultarRemitoReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure; Result is a ConsultarCodigoDescripcionReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' A cast failure here raises InvalidCastException, distinct from the exceptions
                ' RaiseExceptionIfNecessary throws.
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
End Namespace
