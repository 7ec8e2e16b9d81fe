' Defines the XML-serializable request and reply shapes for the CTG service operations, plus one
' completion-event class per asynchronous operation. A caller builds a request type (for example
' solicitarCTGInicialRequestType) from an authType and a data object, XmlSerializer writes it into
' the service namespace, and the reply is read back into a return type that holds a data block, an
' error list, or both. Optional value-typed members come with an XmlIgnore'd Specified flag, and
' the value is sent only when that flag is True. Each CompletedEventArgs class keeps the raw
' results array and, on Result, rethrows any stored failure before casting element 0 to its reply
' type.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIP
    
    ''' <summary>
    ''' Reply data block read from operacionCTGReturnType.datosResponse. None of its members has a
    ''' Specified flag, so an element missing from the reply leaves 0 in the Long members and
    ''' Nothing in fechaHora, with no error raised. Callers cannot tell an absent value from a real
    ''' 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Backing fields hold exactly what XmlSerializer read. Long is non-nullable, so these
        ''' members are always written out when this type is serialized, as 0 if never set.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Kept as text, not DateTime, so no date parsing or time-zone conversion happens here. Any
        ''' parsing is left to the caller, and the format is whatever the reply carried.
        ''' </summary>
        Private fechaHoraField As String
        
        Private codigoOperacionField As Long
        
        ''' <summary>
        ''' Form Unqualified makes the child element carry no namespace even though the type sits in
        ''' the service namespace. Changing Form, or renaming the property (the element name comes
        ''' from the property name), changes the XML and stops it matching the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                ' Plain pass-through accessors with no validation. Any Long, including a negative
                ' one, is stored and serialized as given.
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
    ''' Shared reply wrapper. The completion events for anularCTG, confirmarArribo,
    ''' desviarCTGAOtroEstablecimiento, desviarCTGAOtroDestino and rechazarCTG all cast their result
    ''' to this type, so a change here affects all five operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class operacionCTGReturnType
        
        ''' <summary>
        ''' Nothing when the reply has no datosResponse element, for example when only errors came
        ''' back. Dereference it only after a Nothing check.
        ''' </summary>
        Private datosResponseField As datosOperacionCTGResponseType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no arrayErrores wrapper at all. An empty wrapper gives
        ''' a zero-length array instead, so an error check must test both Nothing and Length.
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
        ''' XmlArray plus XmlArrayItem produce the shape arrayErrores &gt; error, error, with each
        ''' item a plain string. With IsNullable false, Nothing entries in the array are skipped on
        ''' write rather than sent as xsi:nil elements.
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
    ''' Identifies one CTG by its cartaPorte and ctg numbers, and is used as datosAnularCTG in
    ''' anularCTGRequestType. Both are non-nullable Longs, so both elements are always sent, as 0
    ''' when left unset.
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
                ' No range check: a 0 left here by mistake is serialized like any other number.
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
    ''' Request envelope for anularCTG, pairing credentials with the CTG to cancel. A property left
    ''' as Nothing is omitted from the XML rather than sent empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class anularCTGRequestType
        
        ''' <summary>
        ''' An authType reference. If it is not assigned, no auth element is written at all.
        ''' </summary>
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
    ''' Data for the solicitarCTGDatoPendiente call. cartaPorte is always sent. cuitTransportista
    ''' and cantHoras are sent only when their Specified flags are True. patente is omitted when
    ''' Nothing.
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
        ''' Companion flag for cuitTransportistaField, defaulting to False, so a freshly built
        ''' object sends no cuitTransportista until the flag is set.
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
        ''' XmlSerializer recognises the name pattern member plus Specified. On write, when False
        ''' the cuitTransportista element is skipped whatever its value; on read, it is set True
        ''' only if the element was present. Example: cuitTransportista = 123 with this flag False
        ''' sends nothing for that member.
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
        ''' Integer element paired with cantHorasSpecified. The serializer honours the value only
        ''' when the flag is True.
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
        ''' Same pattern as cuitTransportistaSpecified. Setting cantHoras = 5 alone is not enough;
        ''' this must also be True, or the hours element is left out of the request.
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
        ''' A String needs no Specified flag: Nothing already means the element is omitted, and an
        ''' empty string sends an empty element.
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
    ''' Request envelope for solicitarCTGDatoPendiente. Its completion event casts the reply to
    ''' solicitarCTGReturnType, the same reply type used by solicitarCTGInicial.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class solicitarCTGDatoPendienteRequestType
        
        Private authField As authType
        
        ''' <summary>
        ''' The nested data object. If left Nothing, the request carries only auth.
        ''' </summary>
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
    ''' One item of datosSolicitarCTGResponseType.arrayControles, holding two free-text strings.
    ''' Either may be Nothing if the reply omitted it.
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
    ''' Data block in a successful CTG reply. The three date-like members stay strings, and
    ''' tarifaReferencia is optional, with tarifaReferenciaSpecified recording whether it arrived.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosSolicitarCTGType
        
        Private ctgField As Long
        
        ''' <summary>
        ''' The three date members are raw strings with no validation, in whatever format the reply
        ''' uses.
        ''' </summary>
        Private fechaEmisionField As String
        
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        ''' <summary>
        ''' Decimal keeps the value exactly as written in the XML, with no binary floating-point
        ''' rounding.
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
        ''' When reading a reply, this is True only if tarifaReferencia was present. A
        ''' tarifaReferencia of 0 with this False means the value was absent, not a zero rate. When
        ''' writing, it must be True for the value to be emitted.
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
    ''' Reply payload for a CTG request: the cartaPorte echoed as a Long, the nested
    ''' datosSolicitarCTG data, and any arrayControles items.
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
        ''' Nothing when the reply has no arrayControles wrapper, and zero-length when the wrapper
        ''' is empty.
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
        ''' Serialized as arrayControles wrapping control elements, each mapped to a controlType.
        ''' Nothing entries are dropped on write because IsNullable is false.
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
    ''' Reply for both solicitarCTGInicial and solicitarCTGDatoPendiente, as their completion events
    ''' show. observacion, the data block and arrayErrores are each independent and may each be
    ''' Nothing, so a caller checks every one instead of assuming one excludes another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class solicitarCTGReturnType
        
        ''' <summary>
        ''' Free-text string copied as received, with no interpretation here.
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
    ''' Data for solicitarCTGInicial. Non-nullable numbers without a flag are always sent, as 0 if
    ''' unset. cuitCanjeador, cuitTransportista, cantHoras and cuitCorredor go out only when their
    ''' Specified flag is True. String members are left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosSolicitarCTGInicialType
        
        ''' <summary>
        ''' Always serialized. Leaving it at 0 still sends a cartaPorte element with the value 0.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private codigoEspecieField As Integer
        
        Private cuitCanjeadorField As Long
        
        ''' <summary>
        ''' Default False keeps cuitCanjeador out of the request. Flip it to True together with
        ''' setting the value.
        ''' </summary>
        Private cuitCanjeadorFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String, not a Boolean, so whatever text is assigned is sent verbatim. Nothing omits
        ''' the element.
        ''' </summary>
        Private remitenteComercialComoCanjeadorField As String
        
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
        Private codigoLocalidadOrigenField As Integer
        
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' Kept as a String, so leading zeros or other formatting survive unchanged, unlike the
        ''' numeric members.
        ''' </summary>
        Private codigoCosechaField As String
        
        ''' <summary>
        ''' A Long with no Specified flag, so 0 is sent when the caller forgets to fill it.
        ''' </summary>
        Private pesoNetoField As Long
        
        Private cuitTransportistaField As Long
        
        Private cuitTransportistaFieldSpecified As Boolean
        
        Private cantHorasField As Integer
        
        Private cantHorasFieldSpecified As Boolean
        
        Private patenteField As String
        
        ''' <summary>
        ''' UInteger cannot hold a negative value. Under Visual Basic's default checked conversions,
        ''' assigning a negative Integer raises OverflowException before any request is built.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        Private cuitCorredorField As Long
        
        ''' <summary>
        ''' Companion flag for cuitCorredorField, False by default, so the broker number is omitted
        ''' unless this is set.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Note the lowercase como, unlike remitenteComercialComoCanjeador. The element name comes
        ''' from the property name and XML names are case-sensitive, so this casing is part of the
        ''' wire format.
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
        ''' Read by XmlSerializer on write and set by it on read. A True flag with cuitCanjeador
        ''' still 0 sends 0.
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
        ''' Same pattern as the other Specified flags: the cuitTransportista value above is
        ''' serialized only while this is True.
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
        ''' Must be True for cantHoras to reach the request. A reply that omits cantHoras leaves
        ''' this False and cantHoras at 0.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patente() As String
            Get
                Return Me.patenteField
            End Get
            Set
                Me.patenteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an unsigned number, always present, and 0 when unset.
        ''' </summary>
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
        ''' When False, any value in cuitCorredor is ignored on write. Set both members together to
        ''' include the broker.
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
        
        ''' <summary>
        ''' Renaming this property to match the other remitenteComercial member would change the
        ''' element name and break the match with the service schema.
        ''' </summary>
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
    ''' Request envelope for solicitarCTGInicial. XmlSerializer walks the auth and
    ''' datosSolicitarCTGInicial objects to build the request body.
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
    ''' Completion payload for the asynchronous dummy call, following the AsyncCompletedEventArgs
    ''' pattern. Error, Cancelled and UserState come from the base class, and only Result is added.
    ''' DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values as handed to the constructor. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create it. exception, cancelled and userState
        ''' go to the base class; results is kept as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As dummyResponseType
            Get
                ' Must come before the cast. If the base class holds an Error, this throws
                ' TargetInvocationException with that error as InnerException; if the call was
                ' Cancelled, it throws InvalidOperationException. A failed or cancelled call
                ' therefore never reaches the cast.
                Me.RaiseExceptionIfNecessary()
                ' CType returns Nothing when element 0 is Nothing and throws InvalidCastException
                ' when it is another type.
                Return CType(Me.results(0), dummyResponseType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for solicitarCTGInicial, with Result typed as solicitarCTGReturnType.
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
        
        ''' <summary>
        ''' Reading Result on a failed call throws rather than returning Nothing. Check Error or
        ''' Cancelled first when an exception is unwanted.
        ''' </summary>
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for solicitarCTGDatoPendiente. It unwraps to the same
    ''' solicitarCTGReturnType as the initial request, so both replies can be handled by the same
    ''' code.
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
        ''' Same rethrow-then-cast sequence as the other Result properties. Only results(0) is used.
        ''' </summary>
        Public ReadOnly Property Result() As solicitarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), solicitarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for anularCTG, unwrapping to operacionCTGReturnType.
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
        
        ''' <summary>
        ''' Rethrows any stored failure first, then casts results(0) to operacionCTGReturnType.
        ''' </summary>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for confirmarArribo. Its reply type is the shared operacionCTGReturnType.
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
        
        ''' <summary>
        ''' Throws TargetInvocationException or InvalidOperationException on a failed or cancelled
        ''' call before touching results.
        ''' </summary>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for desviarCTGAOtroEstablecimiento, with Result typed as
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
        
        ''' <summary>
        ''' A mismatched element type in results(0) surfaces here as InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for desviarCTGAOtroDestino, unwrapping to operacionCTGReturnType like the
    ''' other CTG state-change operations.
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
        
        ''' <summary>
        ''' Reading Result twice repeats the same check and cast and yields the same object each
        ''' time.
        ''' </summary>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for rechazarCTG, with Result typed as operacionCTGReturnType.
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
        
        ''' <summary>
        ''' The error check comes first, so this getter cannot return a value for a failed call.
        ''' </summary>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for confirmarDefinitivo. Result is cast to confirmarDefinitivoReturnType.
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
        
        ''' <summary>
        ''' Rethrows any stored failure, then casts element 0. Nothing passes through as Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As confirmarDefinitivoReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), confirmarDefinitivoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for consultarCTG. Result is cast to consultarCTGReturnType.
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
        
        ''' <summary>
        ''' Same guard-then-cast sequence. Only the first results entry is read.
        ''' </summary>
        Public ReadOnly Property Result() As consultarCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), consultarCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for consultarCTGRechazados, unwrapping to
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
        
        ''' <summary>
        ''' Throws on a failed or cancelled call; otherwise casts results(0).
        ''' </summary>
        Public ReadOnly Property Result() As consultarCTGRechazadosReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), consultarCTGRechazadosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for consultarCTGActivosPorPatente, with Result typed as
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
        
        ''' <summary>
        ''' Any type mismatch in results(0) shows up here as InvalidCastException, after the error
        ''' check has passed.
        ''' </summary>
        Public ReadOnly Property Result() As consultarCTGActivosPorPatenteReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), consultarCTGActivosPorPatenteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion payload for consultarConstanciaCTGPDF. Result is cast to
    ''' consultarConstanciaCTGPDFReturnType.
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
        
        ''' <summary>
        ''' Guards with RaiseExceptionIfNecessary before the cast, like every other completion class
        ''' here, so callers see the call's own failure rather than a later cast error.
        ''' </summary>
        Public ReadOnly Property Result() As consultarConstanciaCTGPDFReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), consultarConstanciaCTGPDFReturnType)
            End Get
        End Property
    End Class
    
End Namespace
