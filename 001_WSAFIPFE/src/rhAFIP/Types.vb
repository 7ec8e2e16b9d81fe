' Types of the flour shipping-note (RemHarinaService) proxy in rhAFIP that no other file of
' this folder holds: enum types, and the completion event arguments and
' delegates that RemHarinaService.vb and Factura's rh... methods use. Written from those callers.

Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIP
    
    ''' <summary>
    ''' Enumerations and asynchronous-completion types for the rhAFIP shipping-note client.
    ''' XmlSerializer writes and reads each enum by member name, while callers that pass plain
    ''' integers depend on member order, so both the names and the order carry meaning. Each
    ''' completion args class keeps the raw results array given to its Friend constructor. Its
    ''' Result property first rethrows any failure or cancellation recorded in the base class, then
    ''' returns element 0 cast to that operation's reply type. Each delegate fixes the handler shape
    ''' (sender, e) for one operation's completion and pairs it with that operation's args type.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum ResultadoSimpleType
        
        ''' <summary>
        ''' A is member zero, so a field left unassigned, or an integer 0 converted under Option
        ''' Strict Off, becomes A and is written to XML as "A".
        ''' </summary>
        A
        
        O
        
        ''' <summary>
        ''' R is 2; inserting a member above it would shift that number but not the XML text "R".
        ''' </summary>
        R
    End Enum
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum SiNoSimpleType
        
        ''' <summary>
        ''' S is zero, so an unset flag goes out as "S", not "N"; a Boolean False has to be mapped
        ''' to N by hand.
        ''' </summary>
        S
        
        N
    End Enum
    
    ''' <summary>
    ''' Here TIT is 1 and DEP is 2, but in RolAutorizadorSimpleType they are 0 and 1. A numeric
    ''' conversion between the two enums lands on another member: GrupoSimpleType.TIT (1) becomes
    ''' RolAutorizadorSimpleType.DEP (1).
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum GrupoSimpleType
        
        ''' <summary>
        ''' EMI is zero, so an unassigned group holds EMI.
        ''' </summary>
        EMI
        
        TIT
        
        DEP
        
        DES
        
        OPE
        
        ''' <summary>
        ''' TRA is 5, the highest value. Under Option Strict Off an integer such as 6 still converts
        ''' to this type, but it names no member, and XmlSerializer then fails to write it.
        ''' </summary>
        TRA
    End Enum
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum TipoEmisorSimpleType
        
        ''' <summary>
        ''' U is member zero, so an unset emitter type is sent as U.
        ''' </summary>
        U
        
        I
    End Enum
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum TipoMovimientoSimpleType
        
        ''' <summary>
        ''' ENV is member zero and therefore the value of any unassigned movement type.
        ''' </summary>
        ENV
        
        CAN
        
        RET
        
        ''' <summary>
        ''' RED is 3; callers passing integers get ENV for 0 through RED for 3.
        ''' </summary>
        RED
    End Enum
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum AutorizacionSimpleType
        
        ''' <summary>
        ''' A is zero, so a value left unset is sent as A rather than D.
        ''' </summary>
        A
        
        D
    End Enum
    
    ''' <summary>
    ''' Callers also pass the state as 0, 1 or 2, in this order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum EstadoAutorizacionSimpleType
        
        ''' <summary>
        ''' PE is 0, AU is 1 and RE is 2, so an integer 1 from a caller arrives as AU.
        ''' </summary>
        PE
        
        AU
        
        ''' <summary>
        ''' Moving RE, or adding a member before it, would silently change what an integer 2 from
        ''' callers means, with no compile error.
        ''' </summary>
        RE
    End Enum
    
    ''' <summary>
    ''' Callers also pass the state as 0 to 3, in this order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum EstadoRecepcionSimpleType
        
        ''' <summary>
        ''' ACE is 0, so both an integer 0 from callers and an unassigned field become ACE.
        ''' </summary>
        ACE
        
        ACP
        
        NAC
        
        ''' <summary>
        ''' PEN is 3. An integer 4 would still convert under Option Strict Off, yet it matches no
        ''' member and cannot be serialized.
        ''' </summary>
        PEN
    End Enum
    
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum TipoDepositarioSimpleType
        
        ''' <summary>
        ''' E is member zero and the default of an unset depositary type.
        ''' </summary>
        E
        
        I
        
        D
    End Enum
    
    ''' <summary>
    ''' Callers also pass the role as 0 or 1, in this order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Enum RolAutorizadorSimpleType
        
        ''' <summary>
        ''' TIT is 0 and DEP is 1, so a caller passing 1 gets DEP.
        ''' </summary>
        TIT
        
        ''' <summary>
        ''' Do not reorder to match GrupoSimpleType, where DEP is 2; callers' integers follow this
        ''' order.
        ''' </summary>
        DEP
    End Enum
    
    ''' <summary>
    ''' Completion data for consultarTiposEstado. Its reply type is the String variant of the
    ''' code/description reply, unlike the other lookups here that share
    ''' ConsultarCodigoDescripcionReturnType, so one handler cannot take both Result types.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposEstadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values exactly as passed in; the assignment keeps the caller's array reference
        ''' and does not copy it. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these args. Exception, cancelled and
        ''' userState go to the base class, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result on a failed or cancelled completion throws instead of returning; a
        ''' handler that must not throw checks e.Error and e.Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionStringReturnType
            Get
                ' Runs before the array is touched. A failure then surfaces wrapped in a
                ' TargetInvocationException, and a cancellation as an InvalidOperationException,
                ' instead of as whatever the array holds.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element yields Nothing, and an object of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0),ConsultarCodigoDescripcionStringReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same checks as consultarTiposEstadoCompletedEventArgs. Its reply type,
    ''' ConsultarCodigoDescripcionReturnType, is shared with the consultarTiposMercaderia,
    ''' consultarUnidadesVenta, consultarTiposEmbalaje and consultarAduanas args, so one routine can
    ''' process any of their results.
    ''' </summary>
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
    ''' Result has a reply type of its own, ConsultarCodigosDomicilioReturnType, not the shared
    ''' code/description type.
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
                ' Same order as in every args class here: check for failure, then cast element 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigosDomicilioReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for consultarPuntosEmision, whose reply type is used by no other args class
    ''' here.
    ''' </summary>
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
    ''' Identical to consultarTiposContingenciaCompletedEventArgs apart from the class name; the
    ''' Result type is the same.
    ''' </summary>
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
    ''' Again returns the shared ConsultarCodigoDescripcionReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarUnidadesVentaCompletedEventArgs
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
    ''' Also returns the shared ConsultarCodigoDescripcionReturnType; only the class name tells the
    ''' operations apart.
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
    ''' The Emisor, Autorizador and Receptor args all return ConsultarRemitosReturnType, so a single
    ''' routine can read the list from any of the three.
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
    
    ''' <summary>
    ''' Same reply type as consultarRemitosEmisorCompletedEventArgs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosAutorizadorCompletedEventArgs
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
    
    ''' <summary>
    ''' Third args class returning ConsultarRemitosReturnType.
    ''' </summary>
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
    
    ''' <summary>
    ''' Result carries ConsultarEstadosRemitoReturnType, a type of its own.
    ''' </summary>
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
    ''' Completion data for registrarReingreso. Its delegate is not in the list below, because it is
    ''' declared in the rhAFIP block of Reference.SimpleTypesDelegates.vb.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registrarReingresoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' OperacionReturnType, the same reply type that registrarExportacion returns.
        ''' </summary>
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the reingreso and exportacion args, Result here is a RemitoReturnType, not an
    ''' OperacionReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registrarRedestinoCompletedEventArgs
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
    ''' Completion data for consultarPaises, whose reply type is ConsultarPaisesReturnType.
    ''' </summary>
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
    
    ''' <summary>
    ''' The aduanas lookup shares the code/description reply type with the other simple catalogues.
    ''' </summary>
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
    ''' Completion data for consultarProvincias, whose reply type is ConsultarProvinciasReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarProvinciasReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Returns OperacionReturnType, like registrarReingresoCompletedEventArgs; its delegate is also
    ''' declared in Reference.SimpleTypesDelegates.vb.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registrarExportacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result's type name starts in lower case, consultarReceptoresValidosReturnType, and must be
    ''' written that way.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarReceptoresValidosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The cast target matches the lower-case type name exactly; VB ignores case, but the name
        ''' has to resolve to that type.
        ''' </summary>
        Public ReadOnly Property Result() As consultarReceptoresValidosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarReceptoresValidosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler shape for the dummy operation's completion. It is a different type from
    ''' rhAFIPTest.dummyCompletedEventHandler, even though the names match.
    ''' </summary>
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for generarRemito completion; e carries that operation's outcome.
    ''' </summary>
    Public Delegate Sub generarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As generarRemitoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for autorizarRemito completion. It is separate from the rhAFIPTest delegate of the
    ''' same name, so handlers bind to one namespace's args only.
    ''' </summary>
    Public Delegate Sub autorizarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As autorizarRemitoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for anularRemito completion.
    ''' </summary>
    Public Delegate Sub anularRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As anularRemitoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for emitirRemito completion.
    ''' </summary>
    Public Delegate Sub emitirRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As emitirRemitoCompletedEventArgs)
    
    Public Delegate Sub informarContingenciaCompletedEventHandler(ByVal sender As Object, ByVal e As informarContingenciaCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for consultarUltimoRemitoEmitido completion.
    ''' </summary>
    Public Delegate Sub consultarUltimoRemitoEmitidoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUltimoRemitoEmitidoCompletedEventArgs)
    
    Public Delegate Sub consultarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitoCompletedEventArgs)
    
    Public Delegate Sub consultarTiposComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposComprobanteCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers receive consultarTiposEstadoCompletedEventArgs, whose Result throws on failure or
    ''' cancellation.
    ''' </summary>
    Public Delegate Sub consultarTiposEstadoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposEstadoCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers receive args whose Result is the shared code/description type.
    ''' </summary>
    Public Delegate Sub consultarTiposContingenciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposContingenciaCompletedEventArgs)
    
    Public Delegate Sub consultarCodigosDomicilioCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCodigosDomicilioCompletedEventArgs)
    
    Public Delegate Sub consultarPuntosEmisionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPuntosEmisionCompletedEventArgs)
    
    Public Delegate Sub consultarTiposMercaderiaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposMercaderiaCompletedEventArgs)
    
    Public Delegate Sub consultarUnidadesVentaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUnidadesVentaCompletedEventArgs)
    
    Public Delegate Sub consultarTiposEmbalajeCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposEmbalajeCompletedEventArgs)
    
    ''' <summary>
    ''' The three remitos-list delegates take different args classes, but each class's Result is
    ''' ConsultarRemitosReturnType.
    ''' </summary>
    Public Delegate Sub consultarRemitosEmisorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosEmisorCompletedEventArgs)
    
    Public Delegate Sub consultarRemitosAutorizadorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosAutorizadorCompletedEventArgs)
    
    Public Delegate Sub consultarRemitosReceptorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosReceptorCompletedEventArgs)
    
    Public Delegate Sub consultarEstadosRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstadosRemitoCompletedEventArgs)
    
    Public Delegate Sub consultarPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPaisesCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers receive consultarAduanasCompletedEventArgs, whose Result throws on failure or
    ''' cancellation.
    ''' </summary>
    Public Delegate Sub consultarAduanasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarAduanasCompletedEventArgs)
    
    Public Delegate Sub consultarProvinciasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarProvinciasCompletedEventArgs)
    
    ''' <summary>
    ''' The registrarRecepcion, registrarRedestino, registrarExportacion, modificarViaje and
    ''' registrarReingreso delegates are already declared in rhAFIP in
    ''' Reference.SimpleTypesDelegates.vb. Declaring any of them here too would be a duplicate type
    ''' in the same namespace and would not compile.
    ''' </summary>
    Public Delegate Sub consultarReceptoresValidosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarReceptoresValidosCompletedEventArgs)
    
End Namespace
