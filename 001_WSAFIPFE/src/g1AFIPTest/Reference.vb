' Defines the XML message shapes exchanged with a SOAP service that issues and manages CTG
' records, plus the event-argument classes that deliver results of asynchronous calls to it. Each
' request type pairs an authType credential block with one operation-specific data block. Reply
' types hold a data block and a wrapped list of error strings. XmlSerializer maps each public
' property to an unqualified child element, and paired Specified flags decide whether optional
' value-type elements are written at all. The completion classes wrap the object array produced by
' an asynchronous call and expose its first slot, typed, only after the base class has checked for
' failure or cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g1AFIPTest
    
    ''' <summary>
    ''' Reply shape shared by the state-changing operations whose completion classes below return
    ''' it: anular, confirmarArribo, both desviar variants, rechazar and confirmarDefinitivo.
    ''' XmlType places the type in the service namespace, so incoming elements must use that
    ''' namespace to bind. Serializable lets .NET runtime serialization copy instances.
    ''' DebuggerStepThrough makes the debugger skip the plain accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class operacionCTGReturnType
        
        ''' <summary>
        ''' Success payload. It stays Nothing when the reply has no datosResponse element, so
        ''' callers must test it before reading cartaPorte or ctg.
        ''' </summary>
        Private datosResponseField As datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Error texts from the service. The array is Nothing when the arrayErrores wrapper is
        ''' absent, and zero-length when the wrapper is present but empty.
        ''' </summary>
        Private arrayErroresField() As String
        
        ''' <summary>
        ''' Unqualified form writes and expects the child element with no namespace prefix, even
        ''' though the enclosing type is namespaced. Changing Form would change the element name the
        ''' serializer matches on both read and write.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosResponse() As datosOperacionCTGResponseType
            Get
                Return Me.datosResponseField
            End Get
            Set
                Me.datosResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an arrayErrores wrapper containing one error element per string. With
        ''' IsNullable false, a Nothing entry is skipped rather than written as an xsi:nil element,
        ''' so a round trip can return a shorter array than the one that was sent.
        ''' </summary>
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
    ''' Request body for arrival confirmation: credentials plus operation data. Both members are
    ''' reference types with no Specified flag, so a member left as Nothing is simply absent from
    ''' the message. No check here ensures that either one is filled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class confirmarArriboRequestType
        
        ''' <summary>
        ''' The request types here store this credential reference as given and never inspect or
        ''' copy its contents.
        ''' </summary>
        Private authField As authType
        
        Private datosConfirmarArriboField As datosConfirmarArriboType
        
        ''' <summary>
        ''' Element name auth comes from the property name, so renaming the property changes what is
        ''' written on the wire.
        ''' </summary>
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
        Public Property datosConfirmarArribo() As datosConfirmarArriboType
            Get
                Return Me.datosConfirmarArriboField
            End Get
            Set
                Me.datosConfirmarArriboField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Payload of a successful state-changing operation. The three numeric members are Long with no
    ''' Specified flag, so a reply that lacks one of them deserializes as 0, indistinguishable from
    ''' a real zero. fechaHora is kept as raw text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Long fields without a Specified companion are always written on serialization, even at
        ''' the default 0.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' String rather than DateTime: the serializer copies whatever text arrives, and any
        ''' parsing or time-zone handling falls to the caller.
        ''' </summary>
        Private fechaHoraField As String
        
        ''' <summary>
        ''' Read as xs:long. A non-numeric value in the reply makes deserialization fail for the
        ''' whole message rather than leaving this field at 0.
        ''' </summary>
        Private codigoOperacionField As Long
        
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
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHora() As String
            Get
                Return Me.fechaHoraField
            End Get
            Set
                Me.fechaHoraField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Request body for cancellation. Its data block reuses datosCTGType under the element name
    ''' datosAnularCTG. Because the element name is taken from the property name, the type can be
    ''' shared while the wire name differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class anularCTGRequestType
        
        Private authField As authType
        
        Private datosAnularCTGField As datosCTGType
        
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
        Public Property datosAnularCTG() As datosCTGType
            Get
                Return Me.datosAnularCTGField
            End Get
            Set
                Me.datosAnularCTGField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for the pending-data variant of the CTG request. It uses the same auth-plus-data
    ''' layout as the other request types. Its reply arrives as solicitarCTGReturnType, per the
    ''' matching completion class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class solicitarCTGDatoPendienteRequestType
        
        Private authField As authType
        
        Private datosSolicitarCTGDatoPendienteField As datosSolicitarCTGDatoPendienteType
        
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
        Public Property datosSolicitarCTGDatoPendiente() As datosSolicitarCTGDatoPendienteType
            Get
                Return Me.datosSolicitarCTGDatoPendienteField
            End Get
            Set
                Me.datosSolicitarCTGDatoPendienteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Data block for the pending-data request. cartaPorte is always sent, and patente is sent
    ''' whenever it is not Nothing. cuitTransportista and cantHoras reach the wire only when their
    ''' Specified flags are True. For example, setting cantHoras = 5 without also setting
    ''' cantHorasSpecified = True sends no cantHoras element at all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosSolicitarCTGDatoPendienteType
        
        ''' <summary>
        ''' Always written, so an instance left at the default sends cartaPorte 0.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Optional value: its value is ignored on output unless cuitTransportistaSpecified is
        ''' True.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' Backing flag for the Specified convention. XmlSerializer recognises a Boolean property
        ''' named after a member plus Specified, consults it before writing that member, and sets it
        ''' to True when the element appears in incoming XML.
        ''' </summary>
        Private cuitTransportistaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer maps to xs:int. The value is only sent when cantHorasSpecified is True.
        ''' </summary>
        Private cantHorasField As Integer
        
        Private cantHorasFieldSpecified As Boolean
        
        Private patenteField As String
        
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
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Without it, the serializer would emit an
        ''' extra cuitTransportistaSpecified element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTransportistaSpecified() As Boolean
            Get
                Return Me.cuitTransportistaFieldSpecified
            End Get
            Set
                Me.cuitTransportistaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantHoras() As Integer
            Get
                Return Me.cantHorasField
            End Get
            Set
                Me.cantHorasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same convention as cuitTransportistaSpecified. Remember to set this to True whenever
        ''' cantHoras is assigned a value meant for sending.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantHorasSpecified() As Boolean
            Get
                Return Me.cantHorasFieldSpecified
            End Get
            Set
                Me.cantHorasFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A reference type, so Nothing already omits the element and no Specified flag is needed.
        ''' </summary>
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
    
    ''' <summary>
    ''' Reply for both CTG request variants, initial and pending-data, as the two completion classes
    ''' that return it show. Compared with operacionCTGReturnType, it adds an observacion text and a
    ''' nested response block that also carries control entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class solicitarCTGReturnType
        
        ''' <summary>
        ''' Free text from the service. It is Nothing when the element is absent.
        ''' </summary>
        Private observacionField As String
        
        ''' <summary>
        ''' Nested payload. Callers reach the CTG number through
        ''' datosSolicitarCTGResponse.datosSolicitarCTG.ctg, so both levels can be Nothing and each
        ''' must be checked.
        ''' </summary>
        Private datosSolicitarCTGResponseField As datosSolicitarCTGResponseType
        
        Private arrayErroresField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosSolicitarCTGResponse() As datosSolicitarCTGResponseType
            Get
                Return Me.datosSolicitarCTGResponseField
            End Get
            Set
                Me.datosSolicitarCTGResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper-and-item layout as operacionCTGReturnType.arrayErrores. Keep the two in
        ''' step if the item element name ever changes.
        ''' </summary>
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
    ''' Nested response block holding a cartaPorte number, the issued CTG details and a list of
    ''' control notes. Each part maps to its own child element under datosSolicitarCTGResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosSolicitarCTGResponseType
        
        ''' <summary>
        ''' Long without a Specified flag: a reply missing it leaves 0 here.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Nothing when the reply has no datosSolicitarCTG element, for example when only controls
        ''' or errors come back.
        ''' </summary>
        Private datosSolicitarCTGField As datosSolicitarCTGType
        
        ''' <summary>
        ''' Nothing when the arrayControles wrapper is missing, and empty when the wrapper has no
        ''' control children.
        ''' </summary>
        Private arrayControlesField() As controlType
        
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
        Public Property datosSolicitarCTG() As datosSolicitarCTGType
            Get
                Return Me.datosSolicitarCTGField
            End Get
            Set
                Me.datosSolicitarCTGField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an arrayControles wrapper with one control child per controlType. Each
        ''' child holds tipo and descripcion sub-elements. IsNullable false drops Nothing entries on
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("control", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayControles() As controlType()
            Get
                Return Me.arrayControlesField
            End Get
            Set
                Me.arrayControlesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Issued CTG details. The three fecha members are kept as strings exactly as sent.
    ''' tarifaReferencia is the only optional member, and its value means something only when
    ''' tarifaReferenciaSpecified is True after deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosSolicitarCTGType
        
        ''' <summary>
        ''' Long without a Specified flag, so an absent ctg element reads as 0.
        ''' </summary>
        Private ctgField As Long
        
        Private fechaEmisionField As String
        
        ''' <summary>
        ''' Start of validity as raw text. Any comparison with fechaVigenciaHasta needs the caller
        ''' to parse both strings first.
        ''' </summary>
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        ''' <summary>
        ''' Decimal maps to xs:decimal, so fractional amounts survive the round trip without binary
        ''' floating-point rounding.
        ''' </summary>
        Private tarifaReferenciaField As Decimal
        
        ''' <summary>
        ''' False after deserialization when the reply has no tarifaReferencia element.
        ''' tarifaReferencia then holds 0D, which must not be treated as a real value.
        ''' </summary>
        Private tarifaReferenciaFieldSpecified As Boolean
        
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
        Public Property tarifaReferencia() As Decimal
            Get
                Return Me.tarifaReferenciaField
            End Get
            Set
                Me.tarifaReferenciaField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' One entry of arrayControles: two text members, tipo and descripcion. Either one is omitted
    ''' from output when Nothing and reads back as Nothing when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class controlType
        
        Private tipoField As String
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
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
    ''' Request for the initial CTG request. It is built from credentials plus the full
    ''' datosSolicitarCTGInicialType block below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class solicitarCTGInicialRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' Nothing here drops the whole datosSolicitarCTGInicial element from the message. The
        ''' serializer raises no error for it.
        ''' </summary>
        Private datosSolicitarCTGInicialField As datosSolicitarCTGInicialType
        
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
    ''' Full input for the initial request. Most members are plain value fields that are always
    ''' written, even at 0. cuitCanjeador, cuitTransportista and cantHoras are guarded by Specified
    ''' flags. codigoCosecha and patente are strings that drop out when Nothing. Element order on
    ''' the wire follows declaration order, so reordering properties changes the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosSolicitarCTGInicialType
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' codigoEspecie and the two localidad codes are Integer (xs:int) with no Specified flag. A
        ''' value left unset still goes out as 0.
        ''' </summary>
        Private codigoEspecieField As Integer
        
        ''' <summary>
        ''' Optional value: it is sent only when cuitCanjeadorSpecified is True. Otherwise it is
        ''' ignored whatever it holds.
        ''' </summary>
        Private cuitCanjeadorField As Long
        
        Private cuitCanjeadorFieldSpecified As Boolean
        
        ''' <summary>
        ''' cuitDestino and cuitDestinatario are separate Long fields, both always written. Setting
        ''' only one leaves the other at 0 on the wire.
        ''' </summary>
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
        Private codigoLocalidadOrigenField As Integer
        
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' Text code, omitted entirely when Nothing. An empty string is still written as an empty
        ''' element.
        ''' </summary>
        Private codigoCosechaField As String
        
        ''' <summary>
        ''' Always written. An instance whose pesoNeto was never assigned sends 0.
        ''' </summary>
        Private pesoNetoField As Long
        
        ''' <summary>
        ''' Same optional transport fields as in datosSolicitarCTGDatoPendienteType. Changes to one
        ''' type's transport members likely belong in both.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        Private cuitTransportistaFieldSpecified As Boolean
        
        Private cantHorasField As Integer
        
        Private cantHorasFieldSpecified As Boolean
        
        Private patenteField As String
        
        ''' <summary>
        ''' UInteger maps to xs:unsignedInt, so negative distances cannot be held. With the default
        ''' integer overflow checks, converting a negative value into this property throws
        ''' OverflowException in the caller.
        ''' </summary>
        Private kmRecorridosField As UInteger
        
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
        Public Property codigoEspecie() As Integer
            Get
                Return Me.codigoEspecieField
            End Get
            Set
                Me.codigoEspecieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCanjeador() As Long
            Get
                Return Me.cuitCanjeadorField
            End Get
            Set
                Me.cuitCanjeadorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with the other flags, XmlIgnore hides it from the XML. The serializer uses it only to
        ''' decide whether cuitCanjeador is written, and sets it when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCanjeadorSpecified() As Boolean
            Get
                Return Me.cuitCanjeadorFieldSpecified
            End Get
            Set
                Me.cuitCanjeadorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestino() As Long
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestinatario() As Long
            Get
                Return Me.cuitDestinatarioField
            End Get
            Set
                Me.cuitDestinatarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoLocalidadOrigen() As Integer
            Get
                Return Me.codigoLocalidadOrigenField
            End Get
            Set
                Me.codigoLocalidadOrigenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoLocalidadDestino() As Integer
            Get
                Return Me.codigoLocalidadDestinoField
            End Get
            Set
                Me.codigoLocalidadDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoCosecha() As String
            Get
                Return Me.codigoCosechaField
            End Get
            Set
                Me.codigoCosechaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNeto() As Long
            Get
                Return Me.pesoNetoField
            End Get
            Set
                Me.pesoNetoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTransportistaSpecified() As Boolean
            Get
                Return Me.cuitTransportistaFieldSpecified
            End Get
            Set
                Me.cuitTransportistaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantHoras() As Integer
            Get
                Return Me.cantHorasField
            End Get
            Set
                Me.cantHorasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantHorasSpecified() As Boolean
            Get
                Return Me.cantHorasFieldSpecified
            End Get
            Set
                Me.cantHorasFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reference type: Nothing omits the element, with no flag involved.
        ''' </summary>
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
        Public Property kmRecorridos() As UInteger
            Get
                Return Me.kmRecorridosField
            End Get
            Set
                Me.kmRecorridosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for an asynchronous initial request. The raiser of the completion event
    ''' passes the raw results array, any exception, the cancel flag and the caller's state token.
    ''' Result then unpacks the first slot. The Friend constructor limits creation to this assembly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class solicitarCTGInicialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call. Only index 0 is read, and it must hold the deserialized
        ''' reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState.
            ' RaiseExceptionIfNecessary and the UserState property depend on these values.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Checked access: RaiseExceptionIfNecessary throws an InvalidOperationException when the
        ''' call was cancelled, or a TargetInvocationException wrapping Error when it failed. In
        ''' either case results is never touched.
        ''' </summary>
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' CType from Object casts: a slot of another type throws InvalidCastException, and
                ' a Nothing slot yields Nothing. If results itself was passed as Nothing, the
                ' index access throws NullReferenceException.
                Return CType(Me.results(0),solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same unpacking as the initial variant, but for the pending-data call. It returns the same
    ''' solicitarCTGReturnType, so handlers for both calls can share reply-handling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class solicitarCTGDatoPendienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Handlers should test Error and Cancelled before reading this property, because reading
        ''' it in either case raises an exception inside the handler.
        ''' </summary>
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for cancellation. Result yields operacionCTGReturnType, the reply shape
    ''' shared by the state-changing operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class anularCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for arrival confirmation. Reading Result more than once repeats the check
    ''' and the cast but returns the same stored object each time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmarArriboCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the desviar-to-another-establishment call. The unpacking is the same and
    ''' the result type is operacionCTGReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class desviarCTGAOtroEstablecimientoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the desviar-to-another-destination call. The unpacking and result type
    ''' match the establishment variant above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class desviarCTGAOtroDestinoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for rechazar. The cast expects operacionCTGReturnType in results(0).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rechazarCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for confirmarDefinitivo, with the same checked unpacking into
    ''' operacionCTGReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmarDefinitivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the CTG query. Result casts the first slot to consultarCTGReturnType
    ''' after the usual error and cancellation check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the query of rejected CTGs. Result casts to
    ''' consultarCTGRechazadosReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGRechazadosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarCTGRechazadosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGRechazadosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the by-patente query of active CTGs. Result casts to
    ''' consultarCTGActivosPorPatenteReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGActivosPorPatenteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarCTGActivosPorPatenteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGActivosPorPatenteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the PDF constancia query. The check and cast run on every read of
    ''' Result, so keep the returned reference rather than reading Result repeatedly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarConstanciaCTGPDFCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarConstanciaCTGPDFReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarConstanciaCTGPDFReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the establishment query. Result casts to
    ''' consultarEstablecimientosReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstablecimientosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarEstablecimientosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarEstablecimientosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the dummy call, whose result is dummyResponseType. Like the others,
    ''' Result throws when the call failed or was cancelled, so check Error or Cancelled first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As dummyResponseType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dummyResponseType)
            End Get
        End Property
    End Class
    
End Namespace
