' Defines the XML shapes of several responses and the authentication header exchanged with a SOAP
' service in the COCService namespace. It also defines event-argument classes that carry the
' outcome of asynchronous calls to that service. The data classes are plain property bags:
' XmlSerializer maps each public property to an unqualified child element of the same name, and
' unknown elements are skipped. A renamed property therefore silently stays at its default instead
' of failing. Each "Specified" Boolean pairs with a value-typed property and decides whether that
' element is written, and records whether it was present on read. Each event-argument class keeps
' the raw result array from the completion callback and exposes its first element as a typed
' Result, after rethrowing any error or cancellation held by the base class.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ocAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Partial Public Class ConsultarCOCReturnType
        
        ''' <summary>
        ''' Stays Nothing until assigned or read from a response that contains detalleSolicitud;
        ''' when Nothing, XmlSerializer omits the element instead of writing an empty or nil one.
        ''' </summary>
        Private detalleSolicitudField As DetalleSolicitudType
        
        ''' <summary>
        ''' Error list of the response; Nothing means no arrayErrores wrapper was present, while an
        ''' empty array means the wrapper came back with no codigoDescripcion children, so callers
        ''' should test for both before indexing.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Second, independent error list whose items use CodigoDescripcionStringType; a response
        ''' can fill either list alone, so an error check that looks only at arrayErrores can miss
        ''' failures reported here.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Unqualified form makes the element carry no namespace even though the type belongs to
        ''' COCService; if incoming elements arrive in another namespace they are ignored and the
        ''' property stays Nothing without any exception.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleSolicitud() As DetalleSolicitudType
            Get
                ' Returns the stored reference itself, so changes made through it are visible to
                ' every holder of this object.
                Return Me.detalleSolicitudField
            End Get
            Set
                Me.detalleSolicitudField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The outer XmlArray names the wrapper after the property and XmlArrayItem names each
        ''' child codigoDescripcion; with IsNullable false, Nothing entries inside the array are
        ''' left out on write rather than emitted as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Returns the array reference as stored, so element assignments by a caller modify
                ' this object's contents directly.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are read from and written as codigoDescripcionString children; a response using
        ''' codigoDescripcion inside this wrapper would leave its entries unread.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Partial Public Class ConsultarSolicitudCompraDivisaReturnType
        
        ''' <summary>
        ''' Same three-member shape as ConsultarCOCReturnType, but XmlSerializer binds by declared
        ''' type, so the two classes cannot stand in for each other even though their XML looks
        ''' alike.
        ''' </summary>
        Private detalleSolicitudField As DetalleSolicitudType
        
        ''' <summary>
        ''' Nothing when the response carried no arrayErrores wrapper; an empty array when the
        ''' wrapper was present but empty.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Filled independently of arrayErroresField; both lists need checking to know whether the
        ''' query reported a problem.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleSolicitud() As DetalleSolicitudType
            Get
                Return Me.detalleSolicitudField
            End Get
            Set
                ' Plain assignment with no validation; Nothing is accepted and then leaves the
                ' element out of any serialized output.
                Me.detalleSolicitudField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Partial Public Class InformarSolicitudCompraDivisaReturnType
        
        ''' <summary>
        ''' Long with no Specified companion, so it is always written and, on read, stays 0 when the
        ''' element is absent; a 0 here cannot be told apart from a missing codigoSolicitud.
        ''' </summary>
        Private codigoSolicitudField As Long
        
        ''' <summary>
        ''' Value-typed with a Specified companion, so it can never be Nothing; whether it was
        ''' actually received is known only from estadoSolicitudFieldSpecified.
        ''' </summary>
        Private estadoSolicitudField As EstadoSolicitudSimpleType
        
        ''' <summary>
        ''' XmlSerializer sets this to True when it reads estadoSolicitud and writes that element
        ''' only while it is True, so a value assigned here without also setting the flag is never
        ''' sent.
        ''' </summary>
        Private estadoSolicitudFieldSpecified As Boolean
        
        ''' <summary>
        ''' A coc of 0 with cocFieldSpecified False means the element was missing, not that the
        ''' service returned 0.
        ''' </summary>
        Private cocField As Long
        
        ''' <summary>
        ''' For example, setting coc to 12345 while leaving cocSpecified False produces XML with no
        ''' coc element at all.
        ''' </summary>
        Private cocFieldSpecified As Boolean
        
        ''' <summary>
        ''' When fechaEmisionCOC is absent this keeps the default value of Date, so read
        ''' fechaEmisionCOCFieldSpecified before treating it as a real emission date.
        ''' </summary>
        Private fechaEmisionCOCField As Date
        
        Private fechaEmisionCOCFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified companion, so unlike estadoSolicitud its presence on read is not
        ''' tracked separately.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoSolicitud() As Long
            Get
                Return Me.codigoSolicitudField
            End Get
            Set
                Me.codigoSolicitudField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoSolicitud() As EstadoSolicitudSimpleType
            Get
                Return Me.estadoSolicitudField
            End Get
            Set
                Me.estadoSolicitudField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while XmlSerializer still finds it by
        ''' the name estadoSolicitud plus "Specified" and uses it to control that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property estadoSolicitudSpecified() As Boolean
            Get
                Return Me.estadoSolicitudFieldSpecified
            End Get
            Set
                Me.estadoSolicitudFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while cocSpecified is True; the flag and this value must be set together.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coc() As Long
            Get
                Return Me.cocField
            End Get
            Set
                Me.cocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept out of the XML by XmlIgnore, yet read by XmlSerializer through its name to decide
        ''' whether coc is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cocSpecified() As Boolean
            Get
                Return Me.cocFieldSpecified
            End Get
            Set
                Me.cocFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an XML dateTime only while fechaEmisionCOCSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmisionCOC() As Date
            Get
                Return Me.fechaEmisionCOCField
            End Get
            Set
                Me.fechaEmisionCOCField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with fechaEmisionCOC exactly as cocSpecified pairs with coc.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaEmisionCOCSpecified() As Boolean
            Get
                Return Me.fechaEmisionCOCFieldSpecified
            End Get
            Set
                Me.fechaEmisionCOCFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper and item names as the other response classes, so code that reads
        ''' errors can be shared across them.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Partial Public Class GenerarSolicitudCompraDivisaReturnType
        
        ''' <summary>
        ''' Unlike the two query responses, this one also carries resultado next to the request
        ''' detail.
        ''' </summary>
        Private detalleSolicitudField As DetalleSolicitudType
        
        Private resultadoField As ResultadoSimpleType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Nothing if the service returned no detail, which callers should expect when the error
        ''' arrays are filled.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleSolicitud() As DetalleSolicitudType
            Get
                Return Me.detalleSolicitudField
            End Get
            Set
                Me.detalleSolicitudField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has no Specified companion in this class either.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wscoc/COCService/")>  _
    Partial Public Class AuthRequestType
        
        ''' <summary>
        ''' token and sign are stored and serialized exactly as given; this class checks neither
        ''' their presence nor their format.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' Long without a Specified companion, so an unset value is still sent as 0.
        ''' </summary>
        Private cuitRepresentadaField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing leaves the sign element out of the request entirely rather than sending an empty
        ''' element.
        ''' </summary>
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
        ''' Always serialized, even when never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRepresentada() As Long
            Get
                Return Me.cuitRepresentadaField
            End Get
            Set
                Me.cuitRepresentadaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array handed over by the proxy's completion callback; only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly; error, cancellation and user
        ''' state go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled, so a result is never returned
                ' from a failed call.
                Me.RaiseExceptionIfNecessary
                ' If results is Nothing this throws NullReferenceException, if it is empty
                ' IndexOutOfRangeException, and if its first element is of another type
                ' InvalidCastException.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class generarSolicitudCompraDivisaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only its first element is used, by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference as received; it is not cloned.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result on a failed or cancelled call throws instead of returning Nothing, so
        ''' handlers should check Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As GenerarSolicitudCompraDivisaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts the first element; a missing array or element of another type surfaces as
                ' an exception here.
                Return CType(Me.results(0),GenerarSolicitudCompraDivisaReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class informarSolicitudCompraDivisaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the callback's results; Result reads index 0 only.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As InformarSolicitudCompraDivisaReturnType
            Get
                ' Rethrows the recorded error or cancellation before any cast is attempted.
                Me.RaiseExceptionIfNecessary
                ' The cast result may carry codigoSolicitud as 0 if the response omitted it.
                Return CType(Me.results(0),InformarSolicitudCompraDivisaReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarSolicitudCompraDivisaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Its first element is expected to be a ConsultarSolicitudCompraDivisaReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarSolicitudCompraDivisaReturnType
            Get
                ' Throws on error or cancellation instead of returning a partial value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarSolicitudCompraDivisaReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarCOCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 is exposed, through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCOCReturnType
            Get
                ' Calling Result after a failed call throws a TargetInvocationException whose
                ' InnerException is the original error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCOCReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarSolicitudesCompraDivisasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array reference is stored as given; Result reads its first slot.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarSolicitudesCompraDivisasReturnType
            Get
                ' Ensures the cast below runs only for a call that finished without error or
                ' cancellation.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarSolicitudesCompraDivisasReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class anularCOCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Its first element is expected to be an AnularCOCReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AnularCOCReturnType
            Get
                ' Throws before the cast when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AnularCOCReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposDocumentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept unchanged until Result is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposDocumentoReturnType
            Get
                ' Error and cancellation are checked here, on every read of Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposDocumentoReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarMonedasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result reads element 0 only.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarMonedasReturnType
            Get
                ' Throws when Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarMonedasReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposEstadoSolicitudCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completion results; only the first is exposed.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposEstadoSolicitudReturnType
            Get
                ' Rethrows a failure or cancellation recorded at construction.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposEstadoSolicitudReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarCUITCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 is consulted by Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCUITReturnType
            Get
                ' Guards the cast by throwing on error or cancellation.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCUITReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarDestinosCompraCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Its first element is expected to be a ConsultarDestinosCompraReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarDestinosCompraReturnType
            Get
                ' Throws instead of returning when the call did not complete successfully.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarDestinosCompraReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class generarSolicitudCompraDivisaTurExtCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the callback's results for Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the same type as generarSolicitudCompraDivisaCompletedEventArgs.Result, so code
        ''' that handles one result can handle the other unchanged.
        ''' </summary>
        Public ReadOnly Property Result() As GenerarSolicitudCompraDivisaReturnType
            Get
                ' Throws on error or cancellation before casting.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GenerarSolicitudCompraDivisaReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarMotivosExcepcionDJAICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array reference is kept as received.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarMotivosExcepcionDJAIReturnType
            Get
                ' Error and cancellation are rethrown here rather than hidden behind a Nothing
                ' result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarMotivosExcepcionDJAIReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarDestinosCompraDJAICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result reads only the first element of this array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read of Result repeats the error check and the cast; nothing is cached.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarDestinosCompraDJAIReturnType
            Get
                ' Throws when Error is set or the call was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Fails with an exception if results is Nothing, empty, or holds another type at
                ' index 0.
                Return CType(Me.results(0),ConsultarDestinosCompraDJAIReturnType)
            End Get
        End Property
    End Class
    
End Namespace
