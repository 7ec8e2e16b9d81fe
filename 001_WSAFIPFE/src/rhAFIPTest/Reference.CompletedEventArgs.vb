Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIPTest
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposEstadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw deserialized response parts for this call. Only element 0 is ever read,
        ''' because the operation has a single return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments. The exception,
        ''' cancelled flag and userState go to the base class, which uses them to guard Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' MyBase.New has to be the first statement of a VB constructor, so the base arguments
            ' are stored before the results. The base class records them and exposes them as
            ' Error, Cancelled and UserState. None of those three is stored again in this class.
            MyBase.New(exception, cancelled, userState)
            ' The array reference itself is kept, not a copy, so if the caller changes element 0
            ' after constructing these arguments, Result returns the changed value. Nothing is
            ' checked here: a Nothing or empty array is accepted and only fails later, when Result
            ' indexes it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionStringReturnType
            Get
                ' Throws before the cast when the call failed or was cancelled. A failure surfaces
                ' as a TargetInvocationException with the service error as its inner exception; a
                ' cancellation surfaces as an InvalidOperationException. Handlers should check
                ' Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Reached only when there was no error and no cancellation. The cast is checked at
                ' run time, so if the proxy's return type for this operation changes, this line
                ' must change with it.
                Return CType(Me.results(0),ConsultarCodigoDescripcionStringReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposContingenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once by the constructor and never reassigned, so every read of Result sees the same
        ''' array. When Error is set, the array's contents are never reached, because the check in
        ''' Result throws before the index.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same contract as the other completion arguments: exception, cancelled and userState go
        ''' to the base class, and the results are kept for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Result reaches its cast only when exception is Nothing and cancelled is False. Any
            ' non-Nothing exception makes every later read of Result throw, whatever the results
            ' array holds.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                ' The check runs on every read of Result, not once, so a failed call throws each
                ' time the property is touched. That includes a debugger watch or a second handler
                ' reading the same arguments.
                Me.RaiseExceptionIfNecessary
                ' Contingency types share ConsultarCodigoDescripcionReturnType with goods types,
                ' sales units, packaging types and customs offices. A change to that type's shape
                ' affects all five queries. State types use the separate String variant.
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCodigosDomicilioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' With no error and no cancellation, Result needs at least one element here. An empty
        ''' array makes results(0) raise IndexOutOfRangeException, and a Nothing array raises
        ''' NullReferenceException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The userState passed here comes back unchanged as UserState. It can be used to tell
            ' apart overlapping calls to the same operation.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigosDomicilioReturnType
            Get
                ' The order matters. With the cast placed before this call, a failed call would
                ' surface as a NullReferenceException or InvalidCastException, and the service
                ' error held in Error would be hidden behind it.
                Me.RaiseExceptionIfNecessary
                ' Address codes have their own return type rather than the shared code/description
                ' one.
                Return CType(Me.results(0),ConsultarCodigosDomicilioReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPuntosEmisionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 is ever read. Any further elements the caller passes are kept but ignored.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The same reference-keeping rule holds as in the other completion arguments. The
            ' issuing-point result handed out later is the very object at index 0, not a rebuilt
            ' one.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarPuntosEmisionReturnType
            Get
                ' Reading Error and Cancelled never throws; only Result does. A handler can
                ' therefore inspect both freely before deciding whether to read Result.
                Me.RaiseExceptionIfNecessary
                ' The value returned holds the list of issuing points, read through its
                ' arrayPuntosEmision property.
                Return CType(Me.results(0),ConsultarPuntosEmisionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposMercaderiaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private with no setter, like the other results fields, so after construction the only
        ''' way a value leaves this object is through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                ' A Nothing element 0 passes through CType without an exception. A call with no
                ' error can still yield Nothing here, so callers must check before reading members
                ' of the result.
                Me.RaiseExceptionIfNecessary
                ' Goods types use the shared code/description class, so from the type alone a
                ' handler cannot tell whether a value came from this query or from one of the
                ' other four that share it.
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarUnidadesVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No defensive copy is taken, and the constructor makes no check that element 0
            ' matches ConsultarCodigoDescripcionReturnType. A mismatch goes unnoticed until Result
            ' is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                ' The check looks at Error first, then at Cancelled. With an exception set and
                ' cancelled True, the read raises TargetInvocationException, not
                ' InvalidOperationException. With exception Nothing and cancelled False, nothing
                ' is thrown and control falls through to the cast.
                Me.RaiseExceptionIfNecessary
                ' If element 0 holds some other type, such as another operation's return type,
                ' CType raises InvalidCastException here when Result is read, not when the
                ' arguments are built.
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposEmbalajeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Packaging-type results are stored exactly as received. Element 0 must already be a
            ' ConsultarCodigoDescripcionReturnType or Nothing for Result to succeed.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' The result is only cast, never transformed, so any list inside it comes back
                ' exactly as it was put into element 0.
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosEmisorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array stored here is read only by Result. Nothing else in this class touches it,
            ' and the class itself never changes its contents.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                ' A cancelled call with no error stops here with InvalidOperationException, so the
                ' remito list in element 0 is never looked at, even if the array holds one.
                Me.RaiseExceptionIfNecessary
                ' Issuer, authoriser and receiver queries all return ConsultarRemitosReturnType.
                ' Code that reads one can read the others.
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosAutorizadorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The cancelled flag passed here is what Cancelled returns for the life of this
            ' object. Nothing in this class sets it afterwards.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Same return type as the issuer and receiver queries.
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosReceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                ' Receiver results go through the same cast as issuer and authoriser results. A
                ' results array built for either of those operations would therefore pass this
                ' cast without error.
                Me.RaiseExceptionIfNecessary
                ' Same return type as the issuer and authoriser queries.
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstadosRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Remito states are kept for Result under their own return type,
            ' ConsultarEstadosRemitoReturnType. That type is separate from the String variant used
            ' for state types.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarEstadosRemitoReturnType
            Get
                ' The same order as every other Result: the base check first, then the cast.
                ' Reading Result on a cancelled remito-state call therefore never casts anything.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarEstadosRemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registrarReingresoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Later reads of Result after a call with no error return the same object each time,
            ' since nothing here rebuilds or copies element 0.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Re-entry returns the bare OperacionReturnType with no list attached. Export
                ' registration does the same.
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registrarRedestinoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The redirection result is kept as a plain Object until Result casts it. No type
            ' check happens at construction.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                ' An exception passed to the constructor resurfaces here as the inner exception of
                ' the TargetInvocationException, on each read of Result.
                Me.RaiseExceptionIfNecessary
                ' Redirection is the only operation here that returns RemitoReturnType.
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Country results are held the same way as every other operation's: a single Object in
            ' slot 0 of the caller's array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarPaisesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Countries come as PaisType entries in arrayPaises.
                Return CType(Me.results(0),ConsultarPaisesReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarAduanasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Customs offices reuse the code/description type. Code written to read
                ' contingency, goods, sales-unit or packaging results can read this one unchanged.
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Province results are stored without inspection. An array whose element 0 is Nothing
            ' still yields Nothing from Result on a call with no error.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarProvinciasReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Provinces come as CodigoDescripcionStringType entries in arrayProvincias.
                Return CType(Me.results(0),ConsultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registrarExportacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Export registration stores its outcome like re-entry does. Both cast to
            ' OperacionReturnType, so a handler for one can read the other's result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Same bare OperacionReturnType as re-entry; no list comes back.
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarReceptoresValidosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the valid-receivers response. As with every results field, the list inside element
        ''' 0 is reached only through Result, after the error and cancellation check.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarReceptoresValidosReturnType
            Get
                ' Two classes share this exact shape: private array, Friend constructor, checked
                ' Result. A change to how results are stored has to be repeated in each of them to
                ' keep them consistent.
                Me.RaiseExceptionIfNecessary
                ' The result carries resultado and the observation and error lists.
                Return CType(Me.results(0),consultarReceptoresValidosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsremito.afip.gov.ar/rh_AFIP_FE_Remito_Service/")>  _
    Partial Public Class PuntoEmisionType
        
        ''' <summary>
        ''' There is no Specified companion, so a missing element reads as 0. That cannot be told
        ''' apart from an issuing point actually numbered 0.
        ''' </summary>
        Private numeroPuntoEmisionField As Integer
        
        ''' <summary>
        ''' A missing element reads as False, the same as an explicit false.
        ''' </summary>
        Private FCEField As Boolean
        
        ''' <summary>
        ''' Nothing when the element is absent from the response.
        ''' </summary>
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroPuntoEmision() As Integer
            Get
                ' The getter returns the stored value as is. When the object is serialized, the
                ' element is always written because an Integer cannot be Nothing, so an object
                ' never given a number sends 0. Unqualified form means the element is written
                ' without the type's XML namespace.
                Return Me.numeroPuntoEmisionField
            End Get
            Set
                ' No range check is made: negative numbers and 0 are accepted and sent as given.
                Me.numeroPuntoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property FCE() As Boolean
            Get
                ' A Boolean is always serialized as true or false, so an object whose FCE was
                ' never set sends false rather than leaving the element out.
                Return Me.FCEField
            End Get
            Set
                ' Any value is stored with no link to the other two fields. Setting FCE does not
                ' affect numeroPuntoEmision or descripcion.
                Me.FCEField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                ' When the object is serialized, a Nothing value here leaves the element out,
                ' since the attribute does not set IsNullable. An empty string is written as an
                ' empty element instead.
                Return Me.descripcionField
            End Get
            Set
                ' The value is stored as given, with no trimming and no length check, and is sent
                ' unchanged on serialization.
                Me.descripcionField = value
            End Set
        End Property
    End Class

End Namespace
