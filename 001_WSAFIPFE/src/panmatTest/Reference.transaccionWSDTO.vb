' Defines five XML-serializable data classes for the web service's XML messages: transaction
' records, a paged transaction response, and physician records with their registrations.
' XmlSerializer fills each object through its public setters when a message is read, and reads the
' getters when one is written. The objects nest: transaccionesResponse holds an array of
' transaccionWSDTO, medicoDTO holds an array of matriculaMedicoDTO, and each of those holds one
' tipoMatriculaDTO. Every setter stores its value and then calls its class's own
' RaisePropertyChanged, so listeners see each assignment. Each Long or Boolean value is paired
' with a Specified flag that callers must set along with it, because the serializer uses that flag
' to decide whether the element exists.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace panmatTest

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Partial Public Class transaccionWSDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing fields for the transaccionWSDTO properties. String fields start as Nothing. None
        ''' of their elements sets IsNullable, so a field left as Nothing is left out of the written
        ''' XML, while an empty string is written as an empty element.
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
        ''' As a Long this value cannot be Nothing, so it defaults to 0; whether it appears in the
        ''' XML is tracked by the Boolean field that follows.
        ''' </summary>
        Private idDetalleEventoField As Long

        ''' <summary>
        ''' XmlSerializer writes idDetalleEvento only while this flag is True, and sets it to True
        ''' when it reads that element. A value of 0 with False therefore means the element was
        ''' absent, while 0 with True means an explicit zero.
        ''' </summary>
        Private idDetalleEventoFieldSpecified As Boolean

        ''' <summary>
        ''' Uses the same value-plus-flag pairing as idDetalleEvento: idEstadoField is written only
        ''' while idEstadoFieldSpecified is True.
        ''' </summary>
        Private idEstadoField As Long

        Private idEstadoFieldSpecified As Boolean

        ''' <summary>
        ''' Uses the same pairing again; the flag decides whether the element exists, whatever the
        ''' stored number is.
        ''' </summary>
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

        ''' <summary>
        ''' Held as a plain String, so whatever text arrives is stored unparsed, and no date format
        ''' is checked on read or write.
        ''' </summary>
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

        ''' <summary>
        ''' Like every other text value here, this is stored and written exactly as given, with no
        ''' format check.
        ''' </summary>
        Private vencimientoField As String

        ''' <summary>
        ''' These four fields back the elements with Order 44 to 47, so in the XML they come after
        ''' vencimiento. Only the Order values fix element position; moving declarations in the
        ''' source does not.
        ''' </summary>
        Private dEventoField As String

        Private fEventoField As String

        Private fTransaccionField As String

        Private hEventoField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codDiagnostico() As String
            Get
                ' Returns the stored reference unchanged with no default, so callers must allow
                ' for Nothing when the element was absent. The Order values on these properties
                ' run from 0 to 47 with no gaps. XmlSerializer writes elements in that order and
                ' requires Order on every serialized member once any member has it, so a new
                ' property needs its own Order.
                Return Me.codDiagnosticoField
            End Get
            Set
                ' The value is stored before the notification is raised, so a handler that reads
                ' codDiagnostico inside PropertyChanged sees the new value. There is no equality
                ' check, so assigning the same value again still raises the event.
                Me.codDiagnosticoField = Value
                ' Listeners such as data bindings match on this exact string. If the property is
                ' renamed without updating the string, they keep waiting for a name that never
                ' fires.
                Me.RaisePropertyChanged("codDiagnostico")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property descDiagnostico() As String
            Get
                Return Me.descDiagnosticoField
            End Get
            Set
                Me.descDiagnosticoField = Value
                Me.RaisePropertyChanged("descDiagnostico")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property descEstado() As String
            Get
                Return Me.descEstadoField
            End Get
            Set
                Me.descEstadoField = Value
                Me.RaisePropertyChanged("descEstado")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property descMotivoDevolucion() As String
            Get
                Return Me.descMotivoDevolucionField
            End Get
            Set
                Me.descMotivoDevolucionField = Value
                Me.RaisePropertyChanged("descMotivoDevolucion")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property descProducto() As String
            Get
                Return Me.descProductoField
            End Get
            Set
                Me.descProductoField = Value
                Me.RaisePropertyChanged("descProducto")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property glnDestino() As String
            Get
                Return Me.glnDestinoField
            End Get
            Set
                Me.glnDestinoField = Value
                Me.RaisePropertyChanged("glnDestino")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property glnOrigen() As String
            Get
                Return Me.glnOrigenField
            End Get
            Set
                Me.glnOrigenField = Value
                Me.RaisePropertyChanged("glnOrigen")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property gtin() As String
            Get
                ' Kept as a String, so any leading zeros in the text survive a round trip; a
                ' numeric type would drop them.
                Return Me.gtinField
            End Get
            Set
                Me.gtinField = Value
                Me.RaisePropertyChanged("gtin")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property idDetalleEvento() As Long
            Get
                ' Returns 0 both when the element was absent and when it carried 0; check
                ' idDetalleEventoSpecified to tell the two apart.
                Return Me.idDetalleEventoField
            End Get
            Set
                ' Assigning here does not touch idDetalleEventoSpecified, so a caller building a
                ' request must also set that flag to True. For example, idDetalleEvento = 7 with
                ' the flag still False produces no idDetalleEvento element at all.
                Me.idDetalleEventoField = Value
                Me.RaisePropertyChanged("idDetalleEvento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idDetalleEventoSpecified() As Boolean
            Get
                ' Marked XmlIgnore so the flag never becomes an element of its own. XmlSerializer
                ' pairs it with its value only through the name pattern of property name plus
                ' Specified, so renaming either member silently breaks the pairing.
                Return Me.idDetalleEventoFieldSpecified
            End Get
            Set
                Me.idDetalleEventoFieldSpecified = Value
                ' The flag raises a notification under its own name, so a listener watching only
                ' idDetalleEvento is not told when just the presence changes.
                Me.RaisePropertyChanged("idDetalleEventoSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property idEstado() As Long
            Get
                Return Me.idEstadoField
            End Get
            Set
                ' The same rule applies here: set idEstadoSpecified too. Reading
                ' <idEstado>0</idEstado> gives idEstado 0 with idEstadoSpecified True, while a
                ' message without the element gives 0 with False.
                Me.idEstadoField = Value
                Me.RaisePropertyChanged("idEstado")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idEstadoSpecified() As Boolean
            Get
                Return Me.idEstadoFieldSpecified
            End Get
            Set
                ' Setting this back to False drops idEstado from the next write, but the value
                ' stays in idEstadoField.
                Me.idEstadoFieldSpecified = Value
                Me.RaisePropertyChanged("idEstadoSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property idMotivoDevolucion() As Long
            Get
                Return Me.idMotivoDevolucionField
            End Get
            Set
                ' This value is sent only while idMotivoDevolucionSpecified is True.
                ' descMotivoDevolucion and otroMotivoDevolucion are independent Strings, and
                ' nothing in this class keeps the three values consistent.
                Me.idMotivoDevolucionField = Value
                Me.RaisePropertyChanged("idMotivoDevolucion")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idMotivoDevolucionSpecified() As Boolean
            Get
                Return Me.idMotivoDevolucionFieldSpecified
            End Get
            Set
                Me.idMotivoDevolucionFieldSpecified = Value
                Me.RaisePropertyChanged("idMotivoDevolucionSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property idTransaccion() As String
            Get
                ' Unlike the Long identifiers, this needs no Specified flag, because a Nothing
                ' reference already means the element is absent.
                Return Me.idTransaccionField
            End Get
            Set
                Me.idTransaccionField = Value
                Me.RaisePropertyChanged("idTransaccion")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property idTransaccionGlobal() As String
            Get
                Return Me.idTransaccionGlobalField
            End Get
            Set
                Me.idTransaccionGlobalField = Value
                Me.RaisePropertyChanged("idTransaccionGlobal")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = Value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property medicoCuit() As String
            Get
                Return Me.medicoCuitField
            End Get
            Set
                ' Stored exactly as given; no setter in this class validates, trims or reformats
                ' its input.
                Me.medicoCuitField = Value
                Me.RaisePropertyChanged("medicoCuit")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property medicoNombres() As String
            Get
                Return Me.medicoNombresField
            End Get
            Set
                Me.medicoNombresField = Value
                Me.RaisePropertyChanged("medicoNombres")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = Value
                Me.RaisePropertyChanged("nombre")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property nroFactura() As String
            Get
                Return Me.nroFacturaField
            End Get
            Set
                Me.nroFacturaField = Value
                Me.RaisePropertyChanged("nroFactura")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property nroRemito() As String
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = Value
                Me.RaisePropertyChanged("nroRemito")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property nroSerial() As String
            Get
                Return Me.nroSerialField
            End Get
            Set
                Me.nroSerialField = Value
                Me.RaisePropertyChanged("nroSerial")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property otroMotivoDevolucion() As String
            Get
                Return Me.otroMotivoDevolucionField
            End Get
            Set
                Me.otroMotivoDevolucionField = Value
                Me.RaisePropertyChanged("otroMotivoDevolucion")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property pacienteApellido() As String
            Get
                ' The paciente properties, Order 21 to 38, are independent Strings. Related values
                ' such as pacienteCalle, pacienteNroCalle, pacientePiso and pacienteDepartamento
                ' can arrive with some set and others Nothing, since nothing here requires them
                ' together.
                Return Me.pacienteApellidoField
            End Get
            Set
                Me.pacienteApellidoField = Value
                Me.RaisePropertyChanged("pacienteApellido")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property pacienteCalle() As String
            Get
                Return Me.pacienteCalleField
            End Get
            Set
                Me.pacienteCalleField = Value
                Me.RaisePropertyChanged("pacienteCalle")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property pacienteCodPostal() As String
            Get
                Return Me.pacienteCodPostalField
            End Get
            Set
                Me.pacienteCodPostalField = Value
                Me.RaisePropertyChanged("pacienteCodPostal")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property pacienteCodigoObraSocial() As String
            Get
                Return Me.pacienteCodigoObraSocialField
            End Get
            Set
                Me.pacienteCodigoObraSocialField = Value
                Me.RaisePropertyChanged("pacienteCodigoObraSocial")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property pacienteCodigoTipoDocumento() As String
            Get
                Return Me.pacienteCodigoTipoDocumentoField
            End Get
            Set
                Me.pacienteCodigoTipoDocumentoField = Value
                Me.RaisePropertyChanged("pacienteCodigoTipoDocumento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property pacienteDepartamento() As String
            Get
                Return Me.pacienteDepartamentoField
            End Get
            Set
                Me.pacienteDepartamentoField = Value
                Me.RaisePropertyChanged("pacienteDepartamento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property pacienteDescObraSocial() As String
            Get
                Return Me.pacienteDescObraSocialField
            End Get
            Set
                Me.pacienteDescObraSocialField = Value
                Me.RaisePropertyChanged("pacienteDescObraSocial")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property pacienteDescTipoDocumento() As String
            Get
                Return Me.pacienteDescTipoDocumentoField
            End Get
            Set
                Me.pacienteDescTipoDocumentoField = Value
                Me.RaisePropertyChanged("pacienteDescTipoDocumento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property pacienteFechaNacimiento() As String
            Get
                ' The getter returns the raw text; any conversion to a date, and handling of text
                ' that does not parse, is up to the caller.
                Return Me.pacienteFechaNacimientoField
            End Get
            Set
                Me.pacienteFechaNacimientoField = Value
                Me.RaisePropertyChanged("pacienteFechaNacimiento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property pacienteLocalidad() As String
            Get
                Return Me.pacienteLocalidadField
            End Get
            Set
                Me.pacienteLocalidadField = Value
                Me.RaisePropertyChanged("pacienteLocalidad")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property pacienteNombres() As String
            Get
                Return Me.pacienteNombresField
            End Get
            Set
                Me.pacienteNombresField = Value
                Me.RaisePropertyChanged("pacienteNombres")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property pacienteNroAfiliado() As String
            Get
                Return Me.pacienteNroAfiliadoField
            End Get
            Set
                Me.pacienteNroAfiliadoField = Value
                Me.RaisePropertyChanged("pacienteNroAfiliado")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)>  _
        Public Property pacienteNroCalle() As String
            Get
                Return Me.pacienteNroCalleField
            End Get
            Set
                Me.pacienteNroCalleField = Value
                Me.RaisePropertyChanged("pacienteNroCalle")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=34)>  _
        Public Property pacienteNroDocumento() As String
            Get
                Return Me.pacienteNroDocumentoField
            End Get
            Set
                Me.pacienteNroDocumentoField = Value
                Me.RaisePropertyChanged("pacienteNroDocumento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=35)>  _
        Public Property pacientePiso() As String
            Get
                Return Me.pacientePisoField
            End Get
            Set
                Me.pacientePisoField = Value
                Me.RaisePropertyChanged("pacientePiso")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=36)>  _
        Public Property pacienteProvincia() As String
            Get
                Return Me.pacienteProvinciaField
            End Get
            Set
                Me.pacienteProvinciaField = Value
                Me.RaisePropertyChanged("pacienteProvincia")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=37)>  _
        Public Property pacienteSexo() As String
            Get
                Return Me.pacienteSexoField
            End Get
            Set
                Me.pacienteSexoField = Value
                Me.RaisePropertyChanged("pacienteSexo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=38)>  _
        Public Property pacienteTelefono() As String
            Get
                Return Me.pacienteTelefonoField
            End Get
            Set
                Me.pacienteTelefonoField = Value
                Me.RaisePropertyChanged("pacienteTelefono")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=39)>  _
        Public Property razonSocialDestino() As String
            Get
                Return Me.razonSocialDestinoField
            End Get
            Set
                Me.razonSocialDestinoField = Value
                Me.RaisePropertyChanged("razonSocialDestino")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=40)>  _
        Public Property razonSocialInformador() As String
            Get
                Return Me.razonSocialInformadorField
            End Get
            Set
                Me.razonSocialInformadorField = Value
                Me.RaisePropertyChanged("razonSocialInformador")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=41)>  _
        Public Property razonSocialOrigen() As String
            Get
                Return Me.razonSocialOrigenField
            End Get
            Set
                Me.razonSocialOrigenField = Value
                Me.RaisePropertyChanged("razonSocialOrigen")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=42)>  _
        Public Property transacProvincia() As String
            Get
                ' transacProvincia and pacienteProvincia are separate elements, and nothing links
                ' or compares them.
                Return Me.transacProvinciaField
            End Get
            Set
                Me.transacProvinciaField = Value
                Me.RaisePropertyChanged("transacProvincia")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=43)>  _
        Public Property vencimiento() As String
            Get
                Return Me.vencimientoField
            End Get
            Set
                Me.vencimientoField = Value
                Me.RaisePropertyChanged("vencimiento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=44)>  _
        Public Property dEvento() As String
            Get
                Return Me.dEventoField
            End Get
            Set
                Me.dEventoField = Value
                Me.RaisePropertyChanged("dEvento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=45)>  _
        Public Property fEvento() As String
            Get
                Return Me.fEventoField
            End Get
            Set
                Me.fEventoField = Value
                Me.RaisePropertyChanged("fEvento")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=46)>  _
        Public Property fTransaccion() As String
            Get
                Return Me.fTransaccionField
            End Get
            Set
                Me.fTransaccionField = Value
                Me.RaisePropertyChanged("fTransaccion")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=47)>  _
        Public Property hEvento() As String
            Get
                ' With Order 47, hEvento is the last element written for each transaction.
                Return Me.hEventoField
            End Get
            Set
                Me.hEventoField = Value
                Me.RaisePropertyChanged("hEvento")
            End Set
        End Property

        ''' <summary>
        ''' Declaring the event makes VB create a hidden delegate field, PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly instead of using RaiseEvent.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected, so only this class and its subclasses can raise change notifications; outside
        ''' code can only subscribe.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied into a local first. If another thread removes the last
            ' handler between the Nothing check and the call, the local still holds the old list,
            ' and no NullReferenceException occurs.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the method does nothing, so a setter then costs only the
            ' assignment. A freshly built object has no handlers, so assignments made while it is
            ' being deserialized notify no one.
            If (Not (handler) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread. An exception thrown by a
                ' handler propagates out of the setter after the field has already changed.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Partial Public Class transaccionesResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' A Long paired with cantPaginasFieldSpecified: 0 with the flag False means the element
        ''' was missing from the reply, not that it carried 0.
        ''' </summary>
        Private cantPaginasField As Long

        Private cantPaginasFieldSpecified As Boolean

        ''' <summary>
        ''' Array of webServiceError. It is Nothing until assigned, so callers should test for
        ''' Nothing before looping over it.
        ''' </summary>
        Private erroresField() As webServiceError

        ''' <summary>
        ''' A Boolean defaults to False, so a False here cannot be told apart from an absent element
        ''' without hay_errorFieldSpecified.
        ''' </summary>
        Private hay_errorField As Boolean

        Private hay_errorFieldSpecified As Boolean

        ''' <summary>
        ''' Holds the transaction records of this response; each entry is a full transaccionWSDTO
        ''' with its own change notifications.
        ''' </summary>
        Private listField() As transaccionWSDTO

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                ' Assigning cantPaginas leaves cantPaginasSpecified untouched, so a caller writing
                ' this object must set both.
                Me.cantPaginasField = Value
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantPaginasSpecified() As Boolean
            Get
                Return Me.cantPaginasFieldSpecified
            End Get
            Set
                Me.cantPaginasFieldSpecified = Value
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=True, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                ' Element name "errores" on an array means no wrapper element: each item becomes
                ' its own errores element directly inside the response. Because IsNullable is
                ' True, a Nothing item is written with xsi:nil rather than skipped, so an array
                ' read back may contain Nothing entries.
                Return Me.erroresField
            End Get
            Set
                ' Only replacing the whole array passes through here. Changing one item inside the
                ' array raises no notification for errores.
                Me.erroresField = Value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                ' Check hay_errorSpecified before trusting a False. A reply containing
                ' <hay_error>false</hay_error> gives False with the flag True, while a reply
                ' without the element gives False with the flag False.
                Return Me.hay_errorField
            End Get
            Set
                Me.hay_errorField = Value
                Me.RaisePropertyChanged("hay_error")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hay_errorSpecified() As Boolean
            Get
                Return Me.hay_errorFieldSpecified
            End Get
            Set
                ' Setting the flag to False drops hay_error from the next write, even if
                ' hay_errorField holds True.
                Me.hay_errorFieldSpecified = Value
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=True, Order:=3)>  _
        Public Property list() As transaccionWSDTO()
            Get
                ' Uses the same flat mapping as errores: each transaccionWSDTO becomes one list
                ' element directly under the response, and Nothing entries are possible because
                ' IsNullable is True.
                Return Me.listField
            End Get
            Set
                ' Assigning a new array raises one notification for list. The transaccionWSDTO
                ' items keep their own PropertyChanged events, and this class does not forward
                ' them.
                Me.listField = Value
                Me.RaisePropertyChanged("list")
            End Set
        End Property

        ''' <summary>
        ''' Separate from the event on transaccionWSDTO: subscribing here reports only assignments
        ''' to this response's own properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The same local-copy step as in transaccionWSDTO guards against a handler being
            ' removed concurrently.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' A new PropertyChangedEventArgs is created for every call, carrying the name
                ' passed by the setter.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Partial Public Class tipoMatriculaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The text value starts as Nothing and is omitted from the XML while it stays Nothing.
        ''' </summary>
        Private descTipoMatriculaField As String

        ''' <summary>
        ''' Paired with idTipoMatriculaFieldSpecified; 0 alone does not show whether the element was
        ''' present.
        ''' </summary>
        Private idTipoMatriculaField As Long

        Private idTipoMatriculaFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property descTipoMatricula() As String
            Get
                Return Me.descTipoMatriculaField
            End Get
            Set
                Me.descTipoMatriculaField = Value
                Me.RaisePropertyChanged("descTipoMatricula")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property idTipoMatricula() As Long
            Get
                Return Me.idTipoMatriculaField
            End Get
            Set
                ' Setting idTipoMatricula does not mark it for output; idTipoMatriculaSpecified
                ' must also be True, or the element is left out.
                Me.idTipoMatriculaField = Value
                Me.RaisePropertyChanged("idTipoMatricula")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idTipoMatriculaSpecified() As Boolean
            Get
                Return Me.idTipoMatriculaFieldSpecified
            End Get
            Set
                ' This flag is only the serializer's presence marker. It is never written as XML
                ' because the property carries XmlIgnore.
                Me.idTipoMatriculaFieldSpecified = Value
                Me.RaisePropertyChanged("idTipoMatriculaSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Each tipoMatriculaDTO has its own subscriber list; an owning matriculaMedicoDTO does not
        ''' relay these events.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' The Nothing test on the local copy makes a setter on an unobserved object a plain
            ' assignment.
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Partial Public Class matriculaMedicoDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Paired with idMatriculaMedicoFieldSpecified, following the same presence rule as the
        ''' other Long values in these classes.
        ''' </summary>
        Private idMatriculaMedicoField As Long

        Private idMatriculaMedicoFieldSpecified As Boolean

        Private nroMatriculaField As String

        ''' <summary>
        ''' A reference to a nested tipoMatriculaDTO, written as a child element. While it is
        ''' Nothing, the element is omitted.
        ''' </summary>
        Private tipoMatriculaField As tipoMatriculaDTO

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property idMatriculaMedico() As Long
            Get
                Return Me.idMatriculaMedicoField
            End Get
            Set
                ' Callers must also set idMatriculaMedicoSpecified to True, or this value is not
                ' written.
                Me.idMatriculaMedicoField = Value
                Me.RaisePropertyChanged("idMatriculaMedico")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idMatriculaMedicoSpecified() As Boolean
            Get
                Return Me.idMatriculaMedicoFieldSpecified
            End Get
            Set
                Me.idMatriculaMedicoFieldSpecified = Value
                Me.RaisePropertyChanged("idMatriculaMedicoSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property nroMatricula() As String
            Get
                Return Me.nroMatriculaField
            End Get
            Set
                Me.nroMatriculaField = Value
                Me.RaisePropertyChanged("nroMatricula")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property tipoMatricula() As tipoMatriculaDTO
            Get
                ' Returns the same nested instance, not a copy. Changes made through it raise that
                ' object's PropertyChanged, not this one's.
                Return Me.tipoMatriculaField
            End Get
            Set
                ' Notifies only when the reference is replaced. Editing fields of the current
                ' tipoMatriculaDTO in place does not raise tipoMatricula here.
                Me.tipoMatriculaField = Value
                Me.RaisePropertyChanged("tipoMatricula")
            End Set
        End Property

        ''' <summary>
        ''' The event of matriculaMedicoDTO itself, unrelated to the events of the nested
        ''' tipoMatriculaDTO.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reading the hidden PropertyChangedEvent field into a local avoids a race with
            ' unsubscription from another thread.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Partial Public Class medicoDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The text fields of medicoDTO start as Nothing and are omitted from output until set.
        ''' </summary>
        Private apellidoNombreField As String

        Private cuitField As String

        ''' <summary>
        ''' Paired with idMedicoFieldSpecified; a default of 0 says nothing about whether the
        ''' service sent the element.
        ''' </summary>
        Private idMedicoField As Long

        Private idMedicoFieldSpecified As Boolean

        ''' <summary>
        ''' Array of matriculaMedicoDTO, each of which in turn holds one tipoMatriculaDTO. It is
        ''' Nothing until assigned.
        ''' </summary>
        Private listaMatriculasField() As matriculaMedicoDTO

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidoNombre() As String
            Get
                Return Me.apellidoNombreField
            End Get
            Set
                Me.apellidoNombreField = Value
                Me.RaisePropertyChanged("apellidoNombre")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = Value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property idMedico() As Long
            Get
                Return Me.idMedicoField
            End Get
            Set
                ' Assigning idMedico leaves idMedicoSpecified as it was, so set both when building
                ' an object to send.
                Me.idMedicoField = Value
                Me.RaisePropertyChanged("idMedico")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idMedicoSpecified() As Boolean
            Get
                Return Me.idMedicoFieldSpecified
            End Get
            Set
                ' Marks whether idMedico goes into the XML; reading a message that has the element
                ' sets this to True.
                Me.idMedicoFieldSpecified = Value
                Me.RaisePropertyChanged("idMedicoSpecified")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("listaMatriculas", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=True, Order:=3)>  _
        Public Property listaMatriculas() As matriculaMedicoDTO()
            Get
                ' Repeated listaMatriculas elements sit directly inside the medicoDTO element with
                ' no wrapper. With IsNullable True, an entry may be Nothing after reading, so
                ' check each item before using it.
                Return Me.listaMatriculasField
            End Get
            Set
                ' Only a whole-array replacement raises listaMatriculas; changes inside the
                ' existing array or its items do not.
                Me.listaMatriculasField = Value
                Me.RaisePropertyChanged("listaMatriculas")
            End Set
        End Property

        ''' <summary>
        ''' The event of medicoDTO; it does not relay the events of the matriculaMedicoDTO items it
        ''' holds.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate first keeps the check and the call consistent even if handlers
            ' change on another thread.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' Runs every attached handler synchronously before the setter returns, in the
                ' order they were subscribed.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

End Namespace
