' Defines the XML message classes for a SOAP service's CTG operations, plus the event-argument
' classes that return the results of asynchronous calls to that service. Each request class pairs
' an auth object with one operation's data object. The reply classes carry reply data and an
' arrayErrores list of error strings; the solicitar replies also carry an observacion and a list
' of controlType entries. XmlSerializer writes and reads these classes through their public
' properties: each type goes in the namespace named by its XmlType attribute, while child elements
' stay unqualified. Optional numeric fields are sent only when their matching Specified flag is
' True, and each CompletedEventArgs class exposes the first element of its call's results array,
' typed, through Result, after first rethrowing any stored error or cancellation.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g1AFIP
    
    ''' <summary>
    ''' Request sent for confirmarArribo. The serializer places the request element in the XmlType
    ''' namespace, but its auth and datosConfirmarArribo children carry no namespace because each
    ''' property is marked Unqualified. Serializable lets the same private fields go through binary
    ''' serialization as well, and DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class confirmarArriboRequestType
        
        ''' <summary>
        ''' Credentials object passed with every request class here. If it is left as Nothing, the
        ''' serializer omits the auth element from the message rather than sending an empty one.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Operation data. Like auth it starts as Nothing, so a new instance serializes with
        ''' neither child until both are assigned.
        ''' </summary>
        Private datosConfirmarArriboField As datosConfirmarArriboType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                ' The setters do no checking. Any value, Nothing included, is stored and reaches
                ' the serializer unchanged.
                Me.authField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosConfirmarArribo() As datosConfirmarArriboType
            Get
                Return Me.datosConfirmarArriboField
            End Get
            Set
                ' Assigning a shared instance here stores a reference to it, not a copy. Later
                ' edits to that object therefore show up in this request too.
                Me.datosConfirmarArriboField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Reply data for the operations whose result is operacionCTGReturnType. cartaPorte is a
        ''' Long value type with no presence flag, so a reply without that element reads back as 0,
        ''' which cannot be told apart from an explicit 0.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' ctg behaves the same way. It has no Specified flag, so it is always written on output,
        ''' and a missing element yields 0 on input.
        ''' </summary>
        Private ctgField As Long
        
        ''' <summary>
        ''' fechaHora is kept as raw text and nothing here parses it. An unexpected date format
        ''' therefore survives deserialization and only fails where a caller converts the string.
        ''' </summary>
        Private fechaHoraField As String
        
        ''' <summary>
        ''' codigoOperacion is another Long with no presence flag, so an absent element and a zero
        ''' value look identical after reading.
        ''' </summary>
        Private codigoOperacionField As Long
        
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
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHora() As String
            Get
                ' Returns the text exactly as read, or Nothing when the reply had no fechaHora
                ' element.
                Return Me.fechaHoraField
            End Get
            Set
                Me.fechaHoraField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class operacionCTGReturnType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no datosResponse element, so callers must check it
        ''' before reading cartaPorte or ctg through it.
        ''' </summary>
        Private datosResponseField As datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Maps to an arrayErrores wrapper element that holds one error child per string. If the
        ''' wrapper is absent this stays Nothing, but an empty wrapper yields a zero-length array,
        ''' so both cases need handling.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosResponse() As datosOperacionCTGResponseType
            Get
                Return Me.datosResponseField
            End Get
            Set
                Me.datosResponseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As String()
            Get
                ' The getter hands out the stored array itself. Changing an element through the
                ' returned reference changes this object's data.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class anularCTGRequestType
        
        ''' <summary>
        ''' Request for anularCTG. Unlike the other request classes here, its data property uses
        ''' datosCTGType instead of a type named after the operation.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Serialized under the element name datosAnularCTG, taken from the property name, even
        ''' though its type is datosCTGType.
        ''' </summary>
        Private datosAnularCTGField As datosCTGType
        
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
        Public Property datosAnularCTG() As datosCTGType
            Get
                Return Me.datosAnularCTGField
            End Get
            Set
                Me.datosAnularCTGField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosSolicitarCTGDatoPendienteType
        
        ''' <summary>
        ''' Data for solicitarCTGDatoPendiente. cartaPorte has no Specified flag, so it is always
        ''' written, and goes out as 0 if never set.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Optional field, written only when cuitTransportistaSpecified is True. A value assigned
        ''' without also setting the flag is silently left out of the message.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' XmlSerializer finds this presence flag by naming convention: the member name followed by
        ''' Specified. On deserialization the serializer sets it True when the element appears, so a
        ''' False value afterwards means the XML had no cuitTransportista.
        ''' </summary>
        Private cuitTransportistaFieldSpecified As Boolean
        
        ''' <summary>
        ''' For example, cantHoras = 0 with cantHorasSpecified True writes a cantHoras element
        ''' containing 0. With the flag False, nothing is written whatever the value is.
        ''' </summary>
        Private cantHorasField As Integer
        
        Private cantHorasFieldSpecified As Boolean
        
        ''' <summary>
        ''' patente is a String, a reference type, so Nothing already marks it as absent and it
        ''' needs no Specified flag.
        ''' </summary>
        Private patenteField As String
        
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
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTransportistaSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. Only its value decides whether
                ' cuitTransportista is emitted.
                Return Me.cuitTransportistaFieldSpecified
            End Get
            Set
                Me.cuitTransportistaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantHoras() As Integer
            Get
                Return Me.cantHorasField
            End Get
            Set
                Me.cantHorasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantHorasSpecified() As Boolean
            Get
                ' Works the same way for cantHoras: True sends the element, and after a read True
                ' means the element was present.
                Return Me.cantHorasFieldSpecified
            End Get
            Set
                Me.cantHorasFieldSpecified = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class solicitarCTGDatoPendienteRequestType
        
        ''' <summary>
        ''' Request for solicitarCTGDatoPendiente. Its reply arrives as solicitarCTGReturnType, the
        ''' same reply type used by solicitarCTGInicial.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Carries the cartaPorte, optional cuitTransportista, optional cantHoras and patente
        ''' values described in datosSolicitarCTGDatoPendienteType.
        ''' </summary>
        Private datosSolicitarCTGDatoPendienteField As datosSolicitarCTGDatoPendienteType
        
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
        Public Property datosSolicitarCTGDatoPendiente() As datosSolicitarCTGDatoPendienteType
            Get
                Return Me.datosSolicitarCTGDatoPendienteField
            End Get
            Set
                Me.datosSolicitarCTGDatoPendienteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class controlType
        
        ''' <summary>
        ''' One entry of arrayControles in a solicitar reply. It is a pair of free-text strings, and
        ''' each one is Nothing when its element is missing.
        ''' </summary>
        Private tipoField As String
        
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosSolicitarCTGType
        
        ''' <summary>
        ''' Details of a requested CTG inside a reply. ctg is a Long with no presence flag, so a
        ''' reply without that element produces 0.
        ''' </summary>
        Private ctgField As Long
        
        ''' <summary>
        ''' All three dates are plain strings, kept exactly as the service sent them. Nothing here
        ''' checks their format or that fechaVigenciaDesde falls before fechaVigenciaHasta.
        ''' </summary>
        Private fechaEmisionField As String
        
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        ''' <summary>
        ''' A Decimal is written and read in culture-invariant form. For example, 1234.5 travels as
        ''' 1234.5 whatever decimal separator the local machine uses.
        ''' </summary>
        Private tarifaReferenciaField As Decimal
        
        ''' <summary>
        ''' tarifaReferencia is emitted only when this flag is True. After reading a reply, False
        ''' together with a value of 0 means no tarifaReferencia element was received.
        ''' </summary>
        Private tarifaReferenciaFieldSpecified As Boolean
        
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
        Public Property tarifaReferencia() As Decimal
            Get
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
                Me.tarifaReferenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosSolicitarCTGResponseType
        
        ''' <summary>
        ''' Reply payload for the solicitar operations. It combines a cartaPorte number, the
        ''' datosSolicitarCTG details and a list of controls.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Stays Nothing when the reply omits datosSolicitarCTG, so a caller reading ctg or the
        ''' dates through it must check first.
        ''' </summary>
        Private datosSolicitarCTGField As datosSolicitarCTGType
        
        ''' <summary>
        ''' Serialized as an arrayControles wrapper with one control child per item. Because items
        ''' are marked not nullable, a Nothing entry in the array is skipped on write rather than
        ''' written as a nil element.
        ''' </summary>
        Private arrayControlesField() As controlType
        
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
        Public Property datosSolicitarCTG() As datosSolicitarCTGType
            Get
                Return Me.datosSolicitarCTGField
            End Get
            Set
                Me.datosSolicitarCTGField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("control", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayControles() As controlType()
            Get
                ' Returns Nothing when the reply had no arrayControles wrapper, and a zero-length
                ' array when the wrapper was empty.
                Return Me.arrayControlesField
            End Get
            Set
                Me.arrayControlesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class solicitarCTGReturnType
        
        ''' <summary>
        ''' Reply type shared by solicitarCTGInicial and solicitarCTGDatoPendiente. observacion is
        ''' free text and is Nothing when that element is absent.
        ''' </summary>
        Private observacionField As String
        
        ''' <summary>
        ''' Check this for Nothing before following it to datosSolicitarCTG or arrayControles,
        ''' because deserialization leaves it unset when the element is missing.
        ''' </summary>
        Private datosSolicitarCTGResponseField As datosSolicitarCTGResponseType
        
        ''' <summary>
        ''' Uses the same error-list layout as operacionCTGReturnType: an arrayErrores wrapper with
        ''' error children, and Nothing when the wrapper is absent.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosSolicitarCTGResponse() As datosSolicitarCTGResponseType
            Get
                Return Me.datosSolicitarCTGResponseField
            End Get
            Set
                Me.datosSolicitarCTGResponseField = value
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosSolicitarCTGInicialType
        
        ''' <summary>
        ''' Data for solicitarCTGInicial. Only cuitCanjeador, cuitTransportista and cantHoras have
        ''' Specified flags. Every other value-typed field is always written, so a field left unset
        ''' goes out as 0.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' An Integer with no presence flag. Leaving it unset sends codigoEspecie 0 rather than
        ''' omitting the element.
        ''' </summary>
        Private codigoEspecieField As Integer
        
        Private cuitCanjeadorField As Long
        
        ''' <summary>
        ''' Setting cuitCanjeador alone sends nothing for it. Both cuitCanjeador and
        ''' cuitCanjeadorSpecified = True are needed for the element to appear.
        ''' </summary>
        Private cuitCanjeadorFieldSpecified As Boolean
        
        ''' <summary>
        ''' cuitDestino and cuitDestinatario are separate Long fields, each always written, so
        ''' assigning one does not fill the other.
        ''' </summary>
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
        ''' <summary>
        ''' Both localidad codes are Integers with no presence flag. Origin and destination go out
        ''' as 0 unless assigned.
        ''' </summary>
        Private codigoLocalidadOrigenField As Integer
        
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' codigoCosecha is text, not a number, so leading zeros or separators are sent exactly as
        ''' assigned.
        ''' </summary>
        Private codigoCosechaField As String
        
        ''' <summary>
        ''' pesoNeto is sent exactly as stored: no rounding or unit conversion happens in this
        ''' class.
        ''' </summary>
        Private pesoNetoField As Long
        
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' Same rule as cuitCanjeadorSpecified: cuitTransportista is included only when this flag
        ''' is True.
        ''' </summary>
        Private cuitTransportistaFieldSpecified As Boolean
        
        Private cantHorasField As Integer
        
        ''' <summary>
        ''' cantHoras is included only when this flag is True. A value of 0 with the flag set is
        ''' still written.
        ''' </summary>
        Private cantHorasFieldSpecified As Boolean
        
        ''' <summary>
        ''' patente is omitted when Nothing. An empty string is not Nothing, so it is written as an
        ''' empty element.
        ''' </summary>
        Private patenteField As String
        
        ''' <summary>
        ''' UInteger limits kmRecorridos to 0 through 4294967295. Under Option Strict a signed value
        ''' needs an explicit conversion, and CUInt of a negative number throws OverflowException
        ''' before anything is sent.
        ''' </summary>
        Private kmRecorridosField As UInteger
        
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
        Public Property codigoEspecie() As Integer
            Get
                Return Me.codigoEspecieField
            End Get
            Set
                Me.codigoEspecieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCanjeador() As Long
            Get
                Return Me.cuitCanjeadorField
            End Get
            Set
                Me.cuitCanjeadorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCanjeadorSpecified() As Boolean
            Get
                Return Me.cuitCanjeadorFieldSpecified
            End Get
            Set
                Me.cuitCanjeadorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestino() As Long
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestinatario() As Long
            Get
                Return Me.cuitDestinatarioField
            End Get
            Set
                Me.cuitDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoLocalidadOrigen() As Integer
            Get
                Return Me.codigoLocalidadOrigenField
            End Get
            Set
                Me.codigoLocalidadOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoLocalidadDestino() As Integer
            Get
                Return Me.codigoLocalidadDestinoField
            End Get
            Set
                Me.codigoLocalidadDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoCosecha() As String
            Get
                Return Me.codigoCosechaField
            End Get
            Set
                Me.codigoCosechaField = value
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTransportistaSpecified() As Boolean
            Get
                Return Me.cuitTransportistaFieldSpecified
            End Get
            Set
                Me.cuitTransportistaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantHoras() As Integer
            Get
                Return Me.cantHorasField
            End Get
            Set
                Me.cantHorasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantHorasSpecified() As Boolean
            Get
                Return Me.cantHorasFieldSpecified
            End Get
            Set
                Me.cantHorasFieldSpecified = value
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
        Public Property kmRecorridos() As UInteger
            Get
                ' Has no Specified flag, so kmRecorridos is always present in the message, as 0
                ' when never assigned.
                Return Me.kmRecorridosField
            End Get
            Set
                Me.kmRecorridosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class solicitarCTGInicialRequestType
        
        ''' <summary>
        ''' Request for solicitarCTGInicial, wrapping auth together with the
        ''' datosSolicitarCTGInicial data.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Holds the data object by reference, so the Specified flags set on that object decide
        ''' which of its optional fields reach the message.
        ''' </summary>
        Private datosSolicitarCTGInicialField As datosSolicitarCTGInicialType
        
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
    ''' Outcome of an asynchronous dummy call. The base AsyncCompletedEventArgs keeps the error, the
    ''' cancelled flag and the caller's userState; this class adds only the raw results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call. Result reads only the first element.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create these. The results array reference
        ''' is stored as given, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As dummyResponseType
            Get
                ' Throws before touching results: a TargetInvocationException wrapping Error when
                ' the call failed, or InvalidOperationException when it was cancelled. Result
                ' therefore never returns a value from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to a class type throws InvalidCastException if results(0)
                ' holds another type. A Nothing results array would throw NullReferenceException
                ' here, and an empty one IndexOutOfRangeException.
                Return CType(Me.results(0),dummyResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class solicitarCTGInicialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of solicitarCTGInicial, with Result typed as
        ''' solicitarCTGReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                ' Runs the same error and cancellation check as the other Result getters before
                ' the cast, so a failed call surfaces here as an exception, not as Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class solicitarCTGDatoPendienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of solicitarCTGDatoPendiente. Its Result type matches
        ''' solicitarCTGInicial's, so both replies can be processed by the same handling code.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads only results(0); any further elements in the array are ignored.
                Return CType(Me.results(0),solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class anularCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of anularCTG. It is the first of six completion classes here whose
        ''' Result is operacionCTGReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' The reply's arrayErrores may still hold service errors even when this getter
                ' does not throw, because only transport-level errors and cancellations are stored
                ' in Error.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmarArriboCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of confirmarArribo, typed as operacionCTGReturnType like anularCTG.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class desviarCTGAOtroEstablecimientoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of desviarCTGAOtroEstablecimiento. It shares
        ''' operacionCTGReturnType, so datosResponse and arrayErrores are read the same way as for
        ''' the other operaciones.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class desviarCTGAOtroDestinoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of desviarCTGAOtroDestino, with the same Result type and check
        ''' order as the class above.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rechazarCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of rechazarCTG, also returning operacionCTGReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmarDefinitivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of confirmarDefinitivo, the last of the six classes sharing
        ''' operacionCTGReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Accessing Result on a cancelled call throws, so handlers should test Cancelled
                ' or Error before reading it.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of consultarCTG, whose Result is typed as consultarCTGReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGRechazadosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of consultarCTGRechazados, with Result typed as
        ''' consultarCTGRechazadosReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCTGRechazadosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGRechazadosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGActivosPorPatenteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of consultarCTGActivosPorPatente, with Result typed as
        ''' consultarCTGActivosPorPatenteReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCTGActivosPorPatenteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGActivosPorPatenteReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarConstanciaCTGPDFCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of consultarConstanciaCTGPDF, with Result typed as
        ''' consultarConstanciaCTGPDFReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarConstanciaCTGPDFReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarConstanciaCTGPDFReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstablecimientosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Asynchronous outcome of consultarEstablecimientos, with Result typed as
        ''' consultarEstablecimientosReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarEstablecimientosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' As in every completion class here, the cast fails with InvalidCastException if
                ' results(0) is not of the declared type.
                Return CType(Me.results(0),consultarEstablecimientosReturnType)
            End Get
        End Property
    End Class
    
End Namespace
