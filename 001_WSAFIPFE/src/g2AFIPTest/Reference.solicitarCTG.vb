' Defines the XML message types for a SOAP service client that requests, annuls and queries
' records keyed by cartaPorte and ctg, along with the event-argument classes that deliver the
' results of its asynchronous calls. Each request type pairs an auth value with one data object,
' and XmlSerializer writes it as the message body under the service namespace with unqualified
' child elements. Replies come back as return types that carry response data next to an
' arrayErrores list of strings; solicitarCTGReturnType also nests controls and an observacion.
' Optional numeric elements depend on paired Specified flags, which the caller must set before
' sending and should check after receiving. Each CompletedEventArgs class keeps the raw results
' array of one asynchronous call and exposes its first element, typed, only after checking for an
' error or cancellation.
Option Strict On
Option Explicit On


Namespace g2AFIPTest
    
    ''' <summary>
    ''' Reply data for the operations that return operacionCTGReturnType. XmlType places the type in
    ''' the service namespace, Serializable lets formatters copy its private fields, and
    ''' DebuggerStepThrough makes the debugger step over these accessors. None of the four elements
    ''' has a Specified flag, so each is read straight into its field. An element missing from the
    ''' reply leaves 0 or Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosOperacionCTGResponseType
        
        ''' <summary>
        ''' A Long with no Specified flag is always written, even as 0 when never set. When reading,
        ''' a missing element also leaves 0, so 0 cannot be told apart from absent.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Kept as the raw text of the element. Nothing here parses or checks it as a date, so
        ''' callers must parse it themselves and handle any text they cannot parse.
        ''' </summary>
        Private fechaHoraField As String
        
        Private codigoOperacionField As Long
        
        ''' <summary>
        ''' Unqualified makes the child element appear without a namespace prefix. Switching to
        ''' Qualified would make the deserializer look for namespaced elements, so unprefixed ones
        ''' in the reply would be skipped and the property would keep its default.
        ''' </summary>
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
    ''' Common reply wrapper: the CompletedEventArgs classes for anular, confirmarArribo, both
    ''' desviar operations and rechazar all cast their result to this type. Callers should inspect
    ''' both datosResponse and arrayErrores, because either can be Nothing depending on what the
    ''' reply contained.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class operacionCTGReturnType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no datosResponse element, so dereference it only after
        ''' a null check.
        ''' </summary>
        Private datosResponseField As datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no arrayErrores wrapper. Loops over it need a Nothing
        ''' check first.
        ''' </summary>
        Private arrayErroresField() As String
        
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
        ''' Maps a wrapper element to a String array. For example,
        ''' &lt;arrayErrores&gt;&lt;error&gt;a&lt;/error&gt;&lt;error&gt;b&lt;/error&gt;&lt;/arrayErrores&gt;
        ''' becomes a two-item array. An empty wrapper yields a zero-length array, and a missing
        ''' wrapper leaves Nothing. IsNullable false means a Nothing entry is skipped when writing
        ''' rather than sent as a nil element.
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
    ''' Identifies one record by its cartaPorte and ctg pair and is sent as datosAnularCTG. Both
    ''' Longs are always written, so an unset property goes out as 0 rather than being left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosCTGType
        
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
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
    End Class
    
    ''' <summary>
    ''' Request body for the anular operation: credentials plus the record to annul. If either
    ''' reference property is Nothing, XmlSerializer leaves that element out of the message instead
    ''' of failing locally, so the missing data is only reported by the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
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
    ''' Data for the solicitarCTGDatoPendiente request. cartaPorte is always sent, cuitTransportista
    ''' and cantHoras are sent only when their Specified flags are True, and patente is sent only
    ''' when it is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosSolicitarCTGDatoPendienteType
        
        Private cartaPorteField As Long
        
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' XmlSerializer treats a Boolean property named after another property plus Specified as
        ''' that element's presence switch. This field backs that switch for cuitTransportista.
        ''' </summary>
        Private cuitTransportistaFieldSpecified As Boolean
        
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
        
        ''' <summary>
        ''' Setting this value alone does not put it in the message. For example, with
        ''' cuitTransportista = 20123456789 and cuitTransportistaSpecified left False, no
        ''' cuitTransportista element is written at all.
        ''' </summary>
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
        ''' XmlIgnore keeps the flag itself out of the XML. On deserialization the serializer sets
        ''' it to True when the matching element is present, so it also tells readers whether the
        ''' value was actually received.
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
        
        ''' <summary>
        ''' Same rule as cuitTransportista: cantHours = 12 is sent only if cantHorasSpecified is
        ''' True. Otherwise the element is omitted and the service never sees the 12.
        ''' </summary>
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
        ''' Must be set to True by the caller whenever cantHoras should be sent. It is not set
        ''' automatically by assigning cantHoras.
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
        ''' A reference type needs no Specified flag. Nothing omits the element, while an empty
        ''' string still writes an empty element.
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
    ''' Request body for solicitarCTGDatoPendiente, pairing the auth element with the pending-data
    ''' object. A Nothing member is simply omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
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
    ''' One tipo/descripcion pair. Instances arrive as the control items inside arrayControles of
    ''' datosSolicitarCTGResponseType, and either string can be Nothing if its element is missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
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
    ''' Details returned for a requested ctg. The three date-like values stay as strings exactly as
    ''' received, and tarifaReferencia is optional.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosSolicitarCTGType
        
        Private ctgField As Long
        
        Private fechaEmisionField As String
        
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        ''' <summary>
        ''' Decimal holds the reference tariff without binary floating-point rounding. It is
        ''' meaningful only when tarifaReferenciaFieldSpecified is True.
        ''' </summary>
        Private tarifaReferenciaField As Decimal
        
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
        
        ''' <summary>
        ''' When the reply has no tarifaReferencia element, this reads 0. Check
        ''' tarifaReferenciaSpecified to tell a real zero tariff from a missing one.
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
        ''' Set by the deserializer when the tariff element is present. If a caller builds this
        ''' object to send, the flag must be set by hand or the tariff is dropped.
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
    End Class
    
    ''' <summary>
    ''' Response data of a solicitar call: the cartaPorte echoed as a Long, the nested ctg details
    ''' and a list of controls. Any of the reference members may be Nothing if the reply left them
    ''' out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosSolicitarCTGResponseType
        
        Private cartaPorteField As Long
        
        Private datosSolicitarCTGField As datosSolicitarCTGType
        
        ''' <summary>
        ''' Stays Nothing when no arrayControles wrapper is present, and is a zero-length array when
        ''' the wrapper is empty.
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
        ''' Each control child element becomes one controlType. For example, two control items
        ''' inside arrayControles produce an array of length 2, in document order.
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
    ''' Shared reply for solicitarCTGInicial and solicitarCTGDatoPendiente, as their
    ''' CompletedEventArgs below both cast to it. observacion, the response data and arrayErrores
    ''' are independent elements, so each must be null-checked on its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class solicitarCTGReturnType
        
        ''' <summary>
        ''' Free text taken as received, or Nothing when the element is absent.
        ''' </summary>
        Private observacionField As String
        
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
    ''' Data for the initial solicitar request. The eight value-type members without a Specified
    ''' flag are always written, using 0 when unset: cartaPorte, codigoEspecie, cuitDestino,
    ''' cuitDestinatario, both localidad codes, pesoNeto and kmARecorrer. cuitCanjeador,
    ''' cuitTransportista, cantHoras and cuitCorredor are sent only with their flag True, and the
    ''' four strings are sent only when not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosSolicitarCTGInicialType
        
        Private cartaPorteField As Long
        
        Private codigoEspecieField As Integer
        
        ''' <summary>
        ''' Optional value: it is written only if cuitCanjeadorFieldSpecified is True.
        ''' </summary>
        Private cuitCanjeadorField As Long
        
        Private cuitCanjeadorFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String, so leaving it Nothing omits the element. Whatever text is assigned is sent
        ''' unchanged, because no value check exists here.
        ''' </summary>
        Private remitenteComercialComoCanjeadorField As String
        
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
        Private codigoLocalidadOrigenField As Integer
        
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' Held as a String rather than a number, so any leading zeros or separators are kept
        ''' exactly as assigned.
        ''' </summary>
        Private codigoCosechaField As String
        
        ''' <summary>
        ''' Always serialized. Forgetting to set it sends 0 rather than omitting the element.
        ''' </summary>
        Private pesoNetoField As Long
        
        Private cuitTransportistaField As Long
        
        Private cuitTransportistaFieldSpecified As Boolean
        
        Private cantHorasField As Integer
        
        Private cantHorasFieldSpecified As Boolean
        
        Private patenteField As String
        
        ''' <summary>
        ''' UInteger maps to an unsigned XML integer covering 0 through 4294967295, so a negative
        ''' distance cannot be assigned. It has no Specified flag and is always sent.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        Private cuitCorredorField As Long
        
        ''' <summary>
        ''' Presence switch for cuitCorredor. The same rule holds as for the other optional Longs:
        ''' unset means the element is not written.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' The XML element name comes from the property name exactly as spelled, including its
        ''' lower-case como, so renaming the property changes the element the service receives.
        ''' </summary>
        Private remitenteComercialcomoProductorField As String
        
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
        ''' The caller sets this to True when a cuitCanjeador value is meant to be sent. If it stays
        ''' False, the value is silently dropped.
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
        Public Property remitenteComercialComoCanjeador() As String
            Get
                Return Me.remitenteComercialComoCanjeadorField
            End Get
            Set
                Me.remitenteComercialComoCanjeadorField = value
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
        
        ''' <summary>
        ''' Same presence switch as in datosSolicitarCTGDatoPendienteType. Each class has its own
        ''' flag, and copying data between the two types must copy the flag as well.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantHorasSpecified() As Boolean
            Get
                Return Me.cantHorasFieldSpecified
            End Get
            Set
                Me.cantHorasFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kmARecorrer() As UInteger
            Get
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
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
        
        ''' <summary>
        ''' If this is left False, cuitCorredor is omitted even when it holds a nonzero value.
        ''' </summary>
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
        Public Property remitenteComercialcomoProductor() As String
            Get
                Return Me.remitenteComercialcomoProductorField
            End Get
            Set
                Me.remitenteComercialcomoProductorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request body for solicitarCTGInicial, made of auth and the initial data. Its serialized
    ''' shape follows the datosSolicitarCTGInicialType rules above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class solicitarCTGInicialRequestType
        
        Private authField As authType
        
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
    ''' Carries the outcome of an asynchronous dummy call. The base AsyncCompletedEventArgs stores
    ''' the error, the cancelled flag and the user state, while this class adds the raw results
    ''' array and a typed accessor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The object array produced by the asynchronous invocation. Only index 0 is ever read, and
        ''' an empty array would make Result throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend restricts construction to code in the same assembly, so handlers only receive
        ''' instances and never build them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the error, the cancellation and the user state to the base class, where
            ' RaiseExceptionIfNecessary later reads them.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As dummyResponseType
            Get
                ' Throws before any cast: a TargetInvocationException wrapping Error when the call
                ' failed, or an InvalidOperationException when it was cancelled. Handlers that
                ' want no exception should test Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary()
                ' Option Strict requires the explicit CType. An element of another type raises
                ' InvalidCastException, while Nothing passes through as Nothing.
                Return CType(Me.results(0), dummyResponseType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of solicitarCTGInicial. Result follows the same error check and then casts the
    ''' first result to solicitarCTGReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class solicitarCTGInicialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                ' Returns the reply as one object, so callers still check its arrayErrores and
                ' response data separately.
                Return CType(Me.results(0), solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of solicitarCTGDatoPendiente. Its Result type matches the initial request's,
    ''' so one handler routine can process both replies.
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
        
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of anular. Result is an operacionCTGReturnType, read only after the error and
    ''' cancellation check.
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
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of confirmarArribo, using the same operacionCTGReturnType reply shape as
    ''' anular.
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
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of the desviar-to-another-establishment operation, returning
    ''' operacionCTGReturnType.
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
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of the desviar-to-another-destination operation. It has the same reply type
    ''' and the same throw-on-error behaviour as its neighbours.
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
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of rechazar. Result is cast to operacionCTGReturnType after
    ''' RaiseExceptionIfNecessary.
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
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of confirmarDefinitivo. Result casts index 0 to confirmarDefinitivoReturnType.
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
        
        Public ReadOnly Property Result() As confirmarDefinitivoReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), confirmarDefinitivoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of consultarCTG. Result casts the first result to consultarCTGReturnType after
    ''' the base-class check.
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
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), consultarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of consultarCTGRechazados, typed as consultarCTGRechazadosReturnType.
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
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), consultarCTGRechazadosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of consultarCTGActivosPorPatente, typed as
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
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), consultarCTGActivosPorPatenteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Async outcome of consultarConstanciaCTGPDF. Result has the same pattern and throws on error
    ''' or cancellation.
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
                ' Reading Result inside the completion handler without first testing Error turns a
                ' failed call into an exception at this point.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), consultarConstanciaCTGPDFReturnType)
            End Get
        End Property
    End Class
    
End Namespace
