' Defines the XML message types exchanged with a web service, each a plain data holder that
' XmlSerializer fills from a reply or writes into a request. transaccionesResponse wraps a page
' count, an error flag, an array of webServiceError and an array of transaccionWSDTO records;
' medicoDTO nests an array of matriculaMedicoDTO, each holding one tipoMatriculaDTO. Every class
' keeps private backing fields behind public properties, and each setter stores the value and then
' raises PropertyChanged, so listeners see assignments made by callers and by the serializer while
' it reads a reply. Every Long and Boolean element is paired with an XmlIgnore'd Specified flag
' that decides whether the element is written and records whether it was read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace panmat
    
    ''' <summary>
    ''' A flat record of 48 XML elements, three of them Long and the rest String, carried inside
    ''' transaccionesResponse.list. XmlType places the type in the service's namespace, so the
    ''' serializer matches it by that qualified name. Serializable lets runtime serializers copy its
    ''' private fields. DebuggerStepThrough makes the debugger step over its accessors. Every setter
    ''' raises PropertyChanged, so binding a grid to an array of these records refreshes a cell
    ''' whenever one property is assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class transaccionWSDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields are only written through their properties, which is what guarantees a
        ''' PropertyChanged event for every change; assigning a field directly from new code inside
        ''' the class would update the value silently.
        ''' </summary>
        Private codDiagnosticoField As String
        
        Private descDiagnosticoField As String
        
        Private descEstadoField As String
        
        Private descMotivoDevolucionField As String
        
        Private descProductoField As String
        
        Private glnDestinoField As String
        
        Private glnOrigenField As String
        
        Private gtinField As String
        
        ''' <summary>
        ''' Long cannot hold Nothing, so this field alone cannot tell an absent element from a zero;
        ''' the Specified field below carries that distinction.
        ''' </summary>
        Private idDetalleEventoField As Long
        
        ''' <summary>
        ''' True when idDetalleEvento was present in the XML read, or must be set True before
        ''' writing for the element to appear.
        ''' </summary>
        Private idDetalleEventoFieldSpecified As Boolean
        
        Private idEstadoField As Long
        
        Private idEstadoFieldSpecified As Boolean
        
        Private idMotivoDevolucionField As Long
        
        Private idMotivoDevolucionFieldSpecified As Boolean
        
        Private idTransaccionField As String
        
        Private idTransaccionGlobalField As String
        
        Private loteField As String
        
        Private medicoCuitField As String
        
        Private medicoNombresField As String
        
        Private nombreField As String
        
        Private nroFacturaField As String
        
        Private nroRemitoField As String
        
        Private nroSerialField As String
        
        Private otroMotivoDevolucionField As String
        
        Private pacienteApellidoField As String
        
        Private pacienteCalleField As String
        
        Private pacienteCodPostalField As String
        
        Private pacienteCodigoObraSocialField As String
        
        Private pacienteCodigoTipoDocumentoField As String
        
        Private pacienteDepartamentoField As String
        
        Private pacienteDescObraSocialField As String
        
        Private pacienteDescTipoDocumentoField As String
        
        Private pacienteFechaNacimientoField As String
        
        Private pacienteLocalidadField As String
        
        Private pacienteNombresField As String
        
        Private pacienteNroAfiliadoField As String
        
        Private pacienteNroCalleField As String
        
        Private pacienteNroDocumentoField As String
        
        Private pacientePisoField As String
        
        Private pacienteProvinciaField As String
        
        Private pacienteSexoField As String
        
        Private pacienteTelefonoField As String
        
        Private razonSocialDestinoField As String
        
        Private razonSocialInformadorField As String
        
        Private razonSocialOrigenField As String
        
        Private transacProvinciaField As String
        
        Private vencimientoField As String
        
        Private dEventoField As String
        
        Private fEventoField As String
        
        Private fTransaccionField As String
        
        Private hEventoField As String
        
        ''' <summary>
        ''' Order 0 starts the element sequence: once any member of a type sets Order, XmlSerializer
        ''' requires it on every serialized member, so a new property needs its own unused Order
        ''' value or the serializer throws when it is built. Unqualified writes the element name
        ''' with no namespace prefix.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codDiagnostico() As String
            Get
                ' Returns the stored reference as is; no trimming or null replacement happens, so
                ' an element missing from the reply reads back as Nothing.
                Return Me.codDiagnosticoField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads the
                ' property back sees the new value; reversing the two lines would hand listeners
                ' the old one.
                Me.codDiagnosticoField = value
                ' Raised on every assignment, including one that repeats the current value,
                ' because the setter does not compare old and new.
                Me.RaisePropertyChanged("codDiagnostico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property descDiagnostico() As String
            Get
                Return Me.descDiagnosticoField
            End Get
            Set
                Me.descDiagnosticoField = value
                Me.RaisePropertyChanged("descDiagnostico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property descEstado() As String
            Get
                Return Me.descEstadoField
            End Get
            Set
                Me.descEstadoField = value
                Me.RaisePropertyChanged("descEstado")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property descMotivoDevolucion() As String
            Get
                Return Me.descMotivoDevolucionField
            End Get
            Set
                Me.descMotivoDevolucionField = value
                Me.RaisePropertyChanged("descMotivoDevolucion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property descProducto() As String
            Get
                Return Me.descProductoField
            End Get
            Set
                Me.descProductoField = value
                Me.RaisePropertyChanged("descProducto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property glnDestino() As String
            Get
                Return Me.glnDestinoField
            End Get
            Set
                Me.glnDestinoField = value
                Me.RaisePropertyChanged("glnDestino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property glnOrigen() As String
            Get
                Return Me.glnOrigenField
            End Get
            Set
                Me.glnOrigenField = value
                Me.RaisePropertyChanged("glnOrigen")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property gtin() As String
            Get
                Return Me.gtinField
            End Get
            Set
                Me.gtinField = value
                Me.RaisePropertyChanged("gtin")
            End Set
        End Property
        
        ''' <summary>
        ''' A missing element leaves this at 0; read idDetalleEventoSpecified before treating 0 as a
        ''' real identifier.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property idDetalleEvento() As Long
            Get
                Return Me.idDetalleEventoField
            End Get
            Set
                Me.idDetalleEventoField = value
                Me.RaisePropertyChanged("idDetalleEvento")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; XmlSerializer recognises the name pattern
        ''' instead. Example: assigning idDetalleEvento = 7 but leaving this False writes no
        ''' idDetalleEvento element; setting it True writes the element with 7. When reading, it
        ''' becomes True only if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idDetalleEventoSpecified() As Boolean
            Get
                Return Me.idDetalleEventoFieldSpecified
            End Get
            Set
                Me.idDetalleEventoFieldSpecified = value
                Me.RaisePropertyChanged("idDetalleEventoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Same Long and Specified pairing as idDetalleEvento, at position 9 of the sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property idEstado() As Long
            Get
                Return Me.idEstadoField
            End Get
            Set
                Me.idEstadoField = value
                Me.RaisePropertyChanged("idEstado")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting idEstado alone is not enough for a request to carry it; this flag must also be
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idEstadoSpecified() As Boolean
            Get
                Return Me.idEstadoFieldSpecified
            End Get
            Set
                Me.idEstadoFieldSpecified = value
                Me.RaisePropertyChanged("idEstadoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' A missing element leaves this at 0 with idMotivoDevolucionSpecified False, which tells
        ''' an absent value apart from a transmitted 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property idMotivoDevolucion() As Long
            Get
                Return Me.idMotivoDevolucionField
            End Get
            Set
                Me.idMotivoDevolucionField = value
                Me.RaisePropertyChanged("idMotivoDevolucion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idMotivoDevolucionSpecified() As Boolean
            Get
                Return Me.idMotivoDevolucionFieldSpecified
            End Get
            Set
                Me.idMotivoDevolucionFieldSpecified = value
                Me.RaisePropertyChanged("idMotivoDevolucionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Held as String rather than Long, so any text the service sends passes through unparsed,
        ''' leading zeros included, and no Specified flag is needed because Nothing already marks
        ''' absence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property idTransaccion() As String
            Get
                Return Me.idTransaccionField
            End Get
            Set
                Me.idTransaccionField = value
                Me.RaisePropertyChanged("idTransaccion")
            End Set
        End Property
        
        ''' <summary>
        ''' Another identifier kept as text, independent of idTransaccion; neither value is checked
        ''' against the other here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property idTransaccionGlobal() As String
            Get
                Return Me.idTransaccionGlobalField
            End Get
            Set
                Me.idTransaccionGlobalField = value
                Me.RaisePropertyChanged("idTransaccionGlobal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property medicoCuit() As String
            Get
                Return Me.medicoCuitField
            End Get
            Set
                Me.medicoCuitField = value
                Me.RaisePropertyChanged("medicoCuit")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property medicoNombres() As String
            Get
                Return Me.medicoNombresField
            End Get
            Set
                Me.medicoNombresField = value
                Me.RaisePropertyChanged("medicoNombres")
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is plain nombre; changing the property name without an explicit
        ''' ElementName would change the XML element and break matching with the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
                Me.RaisePropertyChanged("nombre")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property nroFactura() As String
            Get
                Return Me.nroFacturaField
            End Get
            Set
                Me.nroFacturaField = value
                Me.RaisePropertyChanged("nroFactura")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property nroRemito() As String
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
                Me.RaisePropertyChanged("nroRemito")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property nroSerial() As String
            Get
                Return Me.nroSerialField
            End Get
            Set
                Me.nroSerialField = value
                Me.RaisePropertyChanged("nroSerial")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property otroMotivoDevolucion() As String
            Get
                Return Me.otroMotivoDevolucionField
            End Get
            Set
                Me.otroMotivoDevolucionField = value
                Me.RaisePropertyChanged("otroMotivoDevolucion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property pacienteApellido() As String
            Get
                Return Me.pacienteApellidoField
            End Get
            Set
                Me.pacienteApellidoField = value
                Me.RaisePropertyChanged("pacienteApellido")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property pacienteCalle() As String
            Get
                Return Me.pacienteCalleField
            End Get
            Set
                Me.pacienteCalleField = value
                Me.RaisePropertyChanged("pacienteCalle")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property pacienteCodPostal() As String
            Get
                Return Me.pacienteCodPostalField
            End Get
            Set
                Me.pacienteCodPostalField = value
                Me.RaisePropertyChanged("pacienteCodPostal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property pacienteCodigoObraSocial() As String
            Get
                Return Me.pacienteCodigoObraSocialField
            End Get
            Set
                Me.pacienteCodigoObraSocialField = value
                Me.RaisePropertyChanged("pacienteCodigoObraSocial")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property pacienteCodigoTipoDocumento() As String
            Get
                Return Me.pacienteCodigoTipoDocumentoField
            End Get
            Set
                Me.pacienteCodigoTipoDocumentoField = value
                Me.RaisePropertyChanged("pacienteCodigoTipoDocumento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property pacienteDepartamento() As String
            Get
                Return Me.pacienteDepartamentoField
            End Get
            Set
                Me.pacienteDepartamentoField = value
                Me.RaisePropertyChanged("pacienteDepartamento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property pacienteDescObraSocial() As String
            Get
                Return Me.pacienteDescObraSocialField
            End Get
            Set
                Me.pacienteDescObraSocialField = value
                Me.RaisePropertyChanged("pacienteDescObraSocial")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property pacienteDescTipoDocumento() As String
            Get
                Return Me.pacienteDescTipoDocumentoField
            End Get
            Set
                Me.pacienteDescTipoDocumentoField = value
                Me.RaisePropertyChanged("pacienteDescTipoDocumento")
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as String, so the serializer performs no date parsing or formatting; callers must
        ''' parse the text themselves and decide what to do when it is Nothing or malformed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property pacienteFechaNacimiento() As String
            Get
                Return Me.pacienteFechaNacimientoField
            End Get
            Set
                Me.pacienteFechaNacimientoField = value
                Me.RaisePropertyChanged("pacienteFechaNacimiento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property pacienteLocalidad() As String
            Get
                Return Me.pacienteLocalidadField
            End Get
            Set
                Me.pacienteLocalidadField = value
                Me.RaisePropertyChanged("pacienteLocalidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property pacienteNombres() As String
            Get
                Return Me.pacienteNombresField
            End Get
            Set
                Me.pacienteNombresField = value
                Me.RaisePropertyChanged("pacienteNombres")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property pacienteNroAfiliado() As String
            Get
                Return Me.pacienteNroAfiliadoField
            End Get
            Set
                Me.pacienteNroAfiliadoField = value
                Me.RaisePropertyChanged("pacienteNroAfiliado")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)>  _
        Public Property pacienteNroCalle() As String
            Get
                Return Me.pacienteNroCalleField
            End Get
            Set
                Me.pacienteNroCalleField = value
                Me.RaisePropertyChanged("pacienteNroCalle")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=34)>  _
        Public Property pacienteNroDocumento() As String
            Get
                Return Me.pacienteNroDocumentoField
            End Get
            Set
                Me.pacienteNroDocumentoField = value
                Me.RaisePropertyChanged("pacienteNroDocumento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=35)>  _
        Public Property pacientePiso() As String
            Get
                Return Me.pacientePisoField
            End Get
            Set
                Me.pacientePisoField = value
                Me.RaisePropertyChanged("pacientePiso")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=36)>  _
        Public Property pacienteProvincia() As String
            Get
                Return Me.pacienteProvinciaField
            End Get
            Set
                Me.pacienteProvinciaField = value
                Me.RaisePropertyChanged("pacienteProvincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=37)>  _
        Public Property pacienteSexo() As String
            Get
                Return Me.pacienteSexoField
            End Get
            Set
                Me.pacienteSexoField = value
                Me.RaisePropertyChanged("pacienteSexo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=38)>  _
        Public Property pacienteTelefono() As String
            Get
                Return Me.pacienteTelefonoField
            End Get
            Set
                Me.pacienteTelefonoField = value
                Me.RaisePropertyChanged("pacienteTelefono")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=39)>  _
        Public Property razonSocialDestino() As String
            Get
                Return Me.razonSocialDestinoField
            End Get
            Set
                Me.razonSocialDestinoField = value
                Me.RaisePropertyChanged("razonSocialDestino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=40)>  _
        Public Property razonSocialInformador() As String
            Get
                Return Me.razonSocialInformadorField
            End Get
            Set
                Me.razonSocialInformadorField = value
                Me.RaisePropertyChanged("razonSocialInformador")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=41)>  _
        Public Property razonSocialOrigen() As String
            Get
                Return Me.razonSocialOrigenField
            End Get
            Set
                Me.razonSocialOrigenField = value
                Me.RaisePropertyChanged("razonSocialOrigen")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=42)>  _
        Public Property transacProvincia() As String
            Get
                Return Me.transacProvinciaField
            End Get
            Set
                Me.transacProvinciaField = value
                Me.RaisePropertyChanged("transacProvincia")
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as raw text like the other date-like members; no date conversion happens in this
        ''' type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=43)>  _
        Public Property vencimiento() As String
            Get
                Return Me.vencimientoField
            End Get
            Set
                Me.vencimientoField = value
                Me.RaisePropertyChanged("vencimiento")
            End Set
        End Property
        
        ''' <summary>
        ''' The last four members take Order 44 to 47, so a new element added to this record would
        ''' take Order 48 or higher.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=44)>  _
        Public Property dEvento() As String
            Get
                Return Me.dEventoField
            End Get
            Set
                Me.dEventoField = value
                Me.RaisePropertyChanged("dEvento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=45)>  _
        Public Property fEvento() As String
            Get
                Return Me.fEventoField
            End Get
            Set
                Me.fEventoField = value
                Me.RaisePropertyChanged("fEvento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=46)>  _
        Public Property fTransaccion() As String
            Get
                Return Me.fTransaccionField
            End Get
            Set
                Me.fTransaccionField = value
                Me.RaisePropertyChanged("fTransaccion")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 47 is the final element of the record's sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=47)>  _
        Public Property hEvento() As String
            Get
                Return Me.hEventoField
            End Get
            Set
                Me.hEventoField = value
                Me.RaisePropertyChanged("hEvento")
            End Set
        End Property
        
        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so objects built by the
        ''' serializer with no listeners pay only for the event-args allocation in each setter.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so a derived class can raise notifications for properties of its own; the name
        ''' passed must match the property name exactly, or bound views will not refresh that
        ''' property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is allocated on every call, and the sender is this
            ' instance, so a handler shared across many records can tell which record changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Response envelope for one page of results: cantPaginas, an error array, a hay_error flag and
    ''' the records in list. Replacing list raises PropertyChanged for list, but changing an element
    ''' of the array in place raises nothing at this level; only that element's own event fires.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class transaccionesResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Zero when the element is absent; cantPaginasSpecified tells that case apart from a real
        ''' count of zero.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array of webServiceError; stays Nothing until assigned, so callers must allow for
        ''' Nothing as well as an empty array.
        ''' </summary>
        Private erroresField() As webServiceError
        
        ''' <summary>
        ''' Boolean defaults to False, so an absent element reads the same as an explicit false
        ''' unless hay_errorSpecified is checked.
        ''' </summary>
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stays Nothing until assigned; code that loops over list must guard against Nothing.
        ''' </summary>
        Private listField() As transaccionWSDTO
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for cantPaginas to be written; after reading it is True only if the element
        ''' was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantPaginasSpecified() As Boolean
            Get
                Return Me.cantPaginasFieldSpecified
            End Get
            Set
                Me.cantPaginasFieldSpecified = value
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element explicitly on an array property writes each item as a repeated
        ''' sibling errores element with no wrapper element around them. IsNullable True writes a
        ''' Nothing item as an element marked xsi:nil instead of skipping it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places hay_error after errores and before list in the sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                Return Me.hay_errorField
            End Get
            Set
                Me.hay_errorField = value
                Me.RaisePropertyChanged("hay_error")
            End Set
        End Property
        
        ''' <summary>
        ''' With this flag False, hay_error is left out of a written message even when it holds
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hay_errorSpecified() As Boolean
            Get
                Return Me.hay_errorFieldSpecified
            End Get
            Set
                Me.hay_errorFieldSpecified = value
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Same unwrapped, nullable array mapping as errores: each transaccionWSDTO becomes its own
        ''' list element at position 3 of the sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As transaccionWSDTO()
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by all five setters of the response; same store-then-notify contract as in
        ''' transaccionWSDTO.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Smallest type of the file: a descriptive string and a Long identifier with its Specified
    ''' flag, nested one per matriculaMedicoDTO through its tipoMatricula property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class tipoMatriculaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private descTipoMatriculaField As String
        
        ''' <summary>
        ''' A missing element reads as 0; idTipoMatriculaSpecified tells that case apart from a
        ''' transmitted 0.
        ''' </summary>
        Private idTipoMatriculaField As Long
        
        Private idTipoMatriculaFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property descTipoMatricula() As String
            Get
                Return Me.descTipoMatriculaField
            End Get
            Set
                Me.descTipoMatriculaField = value
                Me.RaisePropertyChanged("descTipoMatricula")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property idTipoMatricula() As Long
            Get
                Return Me.idTipoMatriculaField
            End Get
            Set
                Me.idTipoMatriculaField = value
                Me.RaisePropertyChanged("idTipoMatricula")
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set True alongside idTipoMatricula when building a request, or the identifier is
        ''' omitted from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idTipoMatriculaSpecified() As Boolean
            Get
                Return Me.idTipoMatriculaFieldSpecified
            End Get
            Set
                Me.idTipoMatriculaFieldSpecified = value
                Me.RaisePropertyChanged("idTipoMatriculaSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds an identifier, a string, and a nested tipoMatriculaDTO; an array of these sits in
    ''' medicoDTO.listaMatriculas.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class matriculaMedicoDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private idMatriculaMedicoField As Long
        
        Private idMatriculaMedicoFieldSpecified As Boolean
        
        Private nroMatriculaField As String
        
        ''' <summary>
        ''' Holds a reference to a separate object; listeners of this object hear only about
        ''' replacement of the whole tipoMatriculaDTO, not about changes made inside it.
        ''' </summary>
        Private tipoMatriculaField As tipoMatriculaDTO
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property idMatriculaMedico() As Long
            Get
                Return Me.idMatriculaMedicoField
            End Get
            Set
                Me.idMatriculaMedicoField = value
                Me.RaisePropertyChanged("idMatriculaMedico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idMatriculaMedicoSpecified() As Boolean
            Get
                Return Me.idMatriculaMedicoFieldSpecified
            End Get
            Set
                Me.idMatriculaMedicoFieldSpecified = value
                Me.RaisePropertyChanged("idMatriculaMedicoSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property nroMatricula() As String
            Get
                Return Me.nroMatriculaField
            End Get
            Set
                Me.nroMatriculaField = value
                Me.RaisePropertyChanged("nroMatricula")
            End Set
        End Property
        
        ''' <summary>
        ''' With no IsNullable setting, Nothing here is written by leaving the element out rather
        ''' than marking it nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property tipoMatricula() As tipoMatriculaDTO
            Get
                Return Me.tipoMatriculaField
            End Get
            Set
                Me.tipoMatriculaField = value
                Me.RaisePropertyChanged("tipoMatricula")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Top record for one entry: two strings, a Long identifier with its Specified flag, and an
    ''' array of matriculaMedicoDTO, each of which nests one tipoMatriculaDTO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class medicoDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private apellidoNombreField As String
        
        Private cuitField As String
        
        Private idMedicoField As Long
        
        Private idMedicoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stays Nothing until assigned; code that walks the registrations must check for Nothing
        ''' before indexing.
        ''' </summary>
        Private listaMatriculasField() As matriculaMedicoDTO
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidoNombre() As String
            Get
                Return Me.apellidoNombreField
            End Get
            Set
                Me.apellidoNombreField = value
                Me.RaisePropertyChanged("apellidoNombre")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property idMedico() As Long
            Get
                Return Me.idMedicoField
            End Get
            Set
                Me.idMedicoField = value
                Me.RaisePropertyChanged("idMedico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idMedicoSpecified() As Boolean
            Get
                Return Me.idMedicoFieldSpecified
            End Get
            Set
                Me.idMedicoFieldSpecified = value
                Me.RaisePropertyChanged("idMedicoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Each item becomes its own listaMatriculas element with no wrapper, and a Nothing item is
        ''' written as a nil element because IsNullable is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("listaMatriculas", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property listaMatriculas() As matriculaMedicoDTO()
            Get
                Return Me.listaMatriculasField
            End Get
            Set
                Me.listaMatriculasField = value
                Me.RaisePropertyChanged("listaMatriculas")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same store-then-notify helper as the other classes; each class declares its own, so
        ''' notifications never cross from a nested object to its parent.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
