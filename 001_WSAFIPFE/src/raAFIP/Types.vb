' Types of the sugar shipping-note (RemAzucarService) proxy in raAFIP that no other file of
' this folder holds: request and enum types, and the completion event arguments and
' delegates that RemAzucarService.vb and Factura's ra... methods use. Written from those callers.

Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace raAFIP
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class AuthRequestType
        
        ''' <summary>
        ''' XmlSerializer ignores private fields and reads and writes only the public properties.
        ''' Any logic added to a getter therefore runs when the request is serialized.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' Both string fields start as Nothing. XmlSerializer leaves out an element whose string is
        ''' Nothing instead of writing it empty, so an unset token or sign is absent from the
        ''' message.
        ''' </summary>
        Private signField As String
        
        ''' <summary>
        ''' A Long cannot be Nothing, and the class has no cuitRepresentadaSpecified flag. The
        ''' element is therefore always written, as 0 when the caller never set it.
        ''' </summary>
        Private cuitRepresentadaField As Long
        
        ''' <summary>
        ''' Unqualified form writes token, sign and cuitRepresentada as elements with no namespace,
        ''' even though XmlType binds the class itself to the RemAzucarService namespace. Element
        ''' names come from the property names exactly, case included, so renaming a property
        ''' changes the wire format.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                ' These accessors are plain pass-throughs with no validation, so whatever value is
                ' set goes to the wire unchanged.
                Return Me.tokenField
            End Get
            Set
                ' An empty string is not the same as Nothing here. The empty string is written as
                ' an empty token element, while Nothing drops the element entirely.
                Me.tokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long allows values above Integer's limit of 2,147,483,647. XmlSerializer writes the
        ''' number as plain decimal digits with no separators.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRepresentada() As Long
            Get
                Return Me.cuitRepresentadaField
            End Get
            Set
                ' Negative values are accepted and serialized with a leading minus sign; nothing
                ' in this setter limits the range.
                Me.cuitRepresentadaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlSerializer writes an enum value as its member name, not its number, so these names are
    ''' the exact strings on the wire. Renaming a member changes what is sent, and a name in a reply
    ''' that matches no member makes deserialization throw.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Enum ResultadoSimpleType
        
        ''' <summary>
        ''' Numeric values follow declaration order, 0, 1 and 2. The number matters only to code
        ''' that casts or stores it, since the wire carries the name.
        ''' </summary>
        A
        
        O
        
        R
    End Enum
    
    ''' <summary>
    ''' A field of this type that was never assigned holds 0, which is S. It is sent as S unless a
    ''' Specified flag on the owning class keeps it out.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Enum SiNoSimpleType
        
        S
        
        ''' <summary>
        ''' N has value 1. Swapping the two members would change which one an unassigned field
        ''' defaults to.
        ''' </summary>
        N
    End Enum
    
    ''' <summary>
    ''' Only S exists; TramoComplexType sends it as the ducto element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Enum SiSimpleType
        
        ''' <summary>
        ''' With one member, 0 is S, so any field of this type that is written at all carries S.
        ''' Assigning any other number by casting would produce a value the serializer cannot name.
        ''' </summary>
        S
    End Enum
    
    ''' <summary>
    ''' Receiver-side state filter of consultarRemitosReceptor, sent only when estadoSpecified
    ''' is True. It takes the reception states the other shipping-note services use.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Enum EstadoRemReceptorSimpleType
        
        ''' <summary>
        ''' The default value 0 is ACE. A request that turns estadoSpecified on without assigning
        ''' the state therefore filters by ACE.
        ''' </summary>
        ACE
        
        ACP
        
        NAC
        
        ''' <summary>
        ''' Values run from 0 for ACE to 3 for PEN. Reordering changes only those numbers, not the
        ''' names the serializer sends or matches in replies.
        ''' </summary>
        PEN
    End Enum
    
    ''' <summary>
    ''' Holds completion data for the event-based asynchronous dummy call. The base class carries
    ''' Error, Cancelled and UserState, and this class adds the reply object that Result returns.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the return values of the finished call as the proxy hands them over. Only element
        ''' 0, the operation's reply, is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can build these arguments;
        ''' event handlers only receive them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState for the Error,
            ' Cancelled and UserState properties. A successful call passes Nothing as exception
            ' and False as cancelled.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is stored as given, so the reply object is the same instance the
            ' proxy produced.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result is the only way to reach the reply, and it enforces the asynchronous
        ''' pattern's rule that a failed or cancelled call has no result.
        ''' </summary>
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' This check throws before any cast. It raises TargetInvocationException wrapping
                ' Error when the call failed, or InvalidOperationException when Cancelled is True.
                ' Handlers should test Error and Cancelled first to avoid these.
                Me.RaiseExceptionIfNecessary
                ' CType casts straight to DummyResponseType. A reply of any other type throws
                ' InvalidCastException, and a Nothing element yields Nothing.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as the dummy arguments, for generarRemito. Its reply type, RemitoReturnType, is
    ''' also emitirRemito's, so one routine can handle both replies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for emitirRemito. It matches generarRemito's arguments in shape and differs
    ''' only in the class name, which ties it to its own delegate and event.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class emitirRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class autorizarRemitoTitularCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AutorizarRemitoReturnType
            Get
                ' As in every class here, the check runs on each read of Result. Reading it twice
                ' after a failed call throws twice, so store the value once it has been read
                ' successfully.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AutorizarRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Its reply type, ConfirmarRecepcionMercaderiaReturnType, is also the Result of
    ''' confirmarExportacionMercaderia's arguments, so both confirmations deliver the same
    ''' structure.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmarRecepcionMercaderiaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConfirmarRecepcionMercaderiaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConfirmarRecepcionMercaderiaReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' None of these classes exposes its results array. The reply can be reached only through
    ''' Result, after the error and cancellation check.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class modificarConductorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ModificarConductorReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ModificarConductorReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class informarContingenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is ReadOnly, so a handler cannot replace the reply that later handlers of the
        ''' same event will read.
        ''' </summary>
        Public ReadOnly Property Result() As InformarContingenciaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InformarContingenciaReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for a single-note lookup. Its ConsultarRemitoReturnType is a different type
    ''' from the ConsultarRemitosReturnType of the three list queries below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The voucher-type query has a reply type of its own that no other class here shares.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposComprobanteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposComprobanteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This is one of six queries whose Result is the shared ConsultarCodigoDescripcionReturnType.
    ''' The others are consultarUnidadesMedida, consultarTiposMercaderia,
    ''' consultarTiposContingencia, consultarTiposTitular and consultarAduanas.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposEmbalajeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The address-code query returns its own ConsultarCodigosDomicilioReturnType, not the shared
    ''' code-and-description type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCodigosDomicilioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigosDomicilioReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigosDomicilioReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarPaisesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarPaisesReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPuntosEmisionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarPuntosEmisionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarPuntosEmisionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' ConsultarTiposEstadoReturnType is a different type from the ConsultarEstadosRemitoReturnType
    ''' of consultarEstadosRemito, so replies from the two queries are not interchangeable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposEstadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposEstadoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposEstadoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' ConvalidarEmisorReturnType is also the Result of corregirConvalidacionEmisor's arguments.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class convalidarEmisorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConvalidarEmisorReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConvalidarEmisorReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The result type matches the other code-and-description queries, but this class must stay
    ''' separate. The delegate for this completion takes exactly this type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarUnidadesMedidaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposMercaderiaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The emitter, titular and receptor list queries all produce ConsultarRemitosReturnType. Only
    ''' the request that was sent and the event that fires differ.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosEmisorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosTitularCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosReceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposContingenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Shares its Result type with the other code-and-description queries. A handler can tell them
    ''' apart only by which event fired or by UserState.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposTitularCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstadosRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarEstadosRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarEstadosRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' A handler for this completion receives ConvalidarEmisorReturnType, so code written for
    ''' convalidarEmisor's reply works on this one unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class corregirConvalidacionEmisorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConvalidarEmisorReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConvalidarEmisorReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is typed as the reception confirmation reply, and the cast assumes the proxy passes
    ''' an object of that type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmarExportacionMercaderiaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConfirmarRecepcionMercaderiaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConfirmarRecepcionMercaderiaReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarAduanasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This is the only query whose Result is ConsultarCodigoDescripcionReturnType2, a separate
    ''' type. Handlers written for the six shared code-and-description replies cannot take this one
    ''' as they are.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRedesOperativasTrenesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType2
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast targets the Type2 class; a ConsultarCodigoDescripcionReturnType object
                ' here would throw InvalidCastException.
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each delegate below is the handler type of one completion event. Sender is the object that
    ''' raised the event, and e carries the reply and the error state. Having one delegate per
    ''' argument class keeps Result strongly typed for each operation.
    ''' </summary>
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' generarRemito and emitirRemito handlers differ only in the argument class, so a routine that
    ''' takes the shared RemitoReturnType can serve both.
    ''' </summary>
    Public Delegate Sub generarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As generarRemitoCompletedEventArgs)
    
    Public Delegate Sub emitirRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As emitirRemitoCompletedEventArgs)
    
    Public Delegate Sub autorizarRemitoTitularCompletedEventHandler(ByVal sender As Object, ByVal e As autorizarRemitoTitularCompletedEventArgs)
    
    Public Delegate Sub confirmarRecepcionMercaderiaCompletedEventHandler(ByVal sender As Object, ByVal e As confirmarRecepcionMercaderiaCompletedEventArgs)
    
    Public Delegate Sub modificarConductorCompletedEventHandler(ByVal sender As Object, ByVal e As modificarConductorCompletedEventArgs)
    
    Public Delegate Sub informarContingenciaCompletedEventHandler(ByVal sender As Object, ByVal e As informarContingenciaCompletedEventArgs)
    
    Public Delegate Sub consultarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitoCompletedEventArgs)
    
    Public Delegate Sub consultarTiposComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposComprobanteCompletedEventArgs)
    
    Public Delegate Sub consultarTiposEmbalajeCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposEmbalajeCompletedEventArgs)
    
    Public Delegate Sub consultarCodigosDomicilioCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCodigosDomicilioCompletedEventArgs)
    
    Public Delegate Sub consultarPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPaisesCompletedEventArgs)
    
    Public Delegate Sub consultarPuntosEmisionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPuntosEmisionCompletedEventArgs)
    
    Public Delegate Sub consultarTiposEstadoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposEstadoCompletedEventArgs)
    
    Public Delegate Sub convalidarEmisorCompletedEventHandler(ByVal sender As Object, ByVal e As convalidarEmisorCompletedEventArgs)
    
    Public Delegate Sub consultarUnidadesMedidaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUnidadesMedidaCompletedEventArgs)
    
    Public Delegate Sub consultarTiposMercaderiaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposMercaderiaCompletedEventArgs)
    
    Public Delegate Sub consultarRemitosEmisorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosEmisorCompletedEventArgs)
    
    Public Delegate Sub consultarRemitosTitularCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosTitularCompletedEventArgs)
    
    ''' <summary>
    ''' Receptor list handler. Its e.Result throws if the call failed or was cancelled, so check
    ''' e.Error and e.Cancelled first.
    ''' </summary>
    Public Delegate Sub consultarRemitosReceptorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosReceptorCompletedEventArgs)
    
    Public Delegate Sub consultarTiposContingenciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposContingenciaCompletedEventArgs)
    
    Public Delegate Sub consultarTiposTitularCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposTitularCompletedEventArgs)
    
    Public Delegate Sub consultarEstadosRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstadosRemitoCompletedEventArgs)
    
    Public Delegate Sub corregirConvalidacionEmisorCompletedEventHandler(ByVal sender As Object, ByVal e As corregirConvalidacionEmisorCompletedEventArgs)
    
    ''' <summary>
    ''' The export confirmation handler receives arguments whose Result is the reception
    ''' confirmation reply type.
    ''' </summary>
    Public Delegate Sub confirmarExportacionMercaderiaCompletedEventHandler(ByVal sender As Object, ByVal e As confirmarExportacionMercaderiaCompletedEventArgs)
    
    Public Delegate Sub consultarAduanasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarAduanasCompletedEventArgs)
    
    ''' <summary>
    ''' This handler receives the only reply of the Type2 code-and-description class.
    ''' </summary>
    Public Delegate Sub consultarRedesOperativasTrenesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRedesOperativasTrenesCompletedEventArgs)
    
End Namespace
