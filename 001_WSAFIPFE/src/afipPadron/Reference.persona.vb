' Defines the XML-serializable shapes of a person lookup reply and the event-argument wrappers
' handed to callers when its asynchronous calls finish. When an XmlSerializer reads the response
' it builds a persona, nests one dependencia inside it, and adds an array of domicilio records and
' an array of nullable longs. Every property stores into its private field with no checks. Each
' value-type member has a companion Specified flag that records whether its element was present.
' The two completed-event classes get the raw result array from the async call machinery and
' expose its first element, typed, through Result, after rethrowing any error or cancellation.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipPadron
    
    ''' <summary>
    ''' Address record mapped to the unqualified child elements of a domicilio element. Each string
    ''' member stays Nothing when its element is absent. The one integer member needs
    ''' idProvinciaSpecified to tell a missing element apart from a real 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a10.soap.ws.server.puc.sr/")>  _
    Public Class domicilio
        
        Private codPostalField As String
        
        Private datoAdicionalField As String
        
        Private descripcionProvinciaField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' Holds 0 both when the reply says 0 and when the element is missing, so read
        ''' idProvinciaSpecified before trusting it.
        ''' </summary>
        Private idProvinciaField As Integer
        
        ''' <summary>
        ''' Backing store for idProvinciaSpecified. The serializer sets it True when it reads an
        ''' idProvincia element, and when writing it emits idProvincia only while this is True.
        ''' </summary>
        Private idProvinciaFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private tipoDatoAdicionalField As String
        
        Private tipoDomicilioField As String
        
        ''' <summary>
        ''' Unqualified form means the child element is written and matched with no namespace, even
        ''' though the containing type has one. If this changes, incoming elements no longer match
        ''' and the values stay empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPostal() As String
            Get
                Return Me.codPostalField
            End Get
            Set
                Me.codPostalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datoAdicional() As String
            Get
                Return Me.datoAdicionalField
            End Get
            Set
                Me.datoAdicionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionProvincia() As String
            Get
                Return Me.descripcionProvinciaField
            End Get
            Set
                Me.descripcionProvinciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this alone does not put the value into serialized XML. idProvinciaSpecified must
        ''' also be True, otherwise the element is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idProvincia() As Integer
            Get
                Return Me.idProvinciaField
            End Get
            Set
                Me.idProvinciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with idProvincia
        ''' through the Specified name suffix, so renaming either member breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idProvinciaSpecified() As Boolean
            Get
                Return Me.idProvinciaFieldSpecified
            End Get
            Set
                Me.idProvinciaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDatoAdicional() As String
            Get
                Return Me.tipoDatoAdicionalField
            End Get
            Set
                Me.tipoDatoAdicionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDomicilio() As String
            Get
                Return Me.tipoDomicilioField
            End Get
            Set
                Me.tipoDomicilioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifier-and-description pair. idDependencia follows the same presence rule as
    ''' idProvincia: a value of 0 with idDependenciaSpecified False means the element was absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a10.soap.ws.server.puc.sr/")>  _
    Public Class dependencia
        
        Private descripcionDependenciaField As String
        
        Private idDependenciaField As Integer
        
        ''' <summary>
        ''' Set by the serializer only when an idDependencia element was read; it also gates writing
        ''' that element.
        ''' </summary>
        Private idDependenciaFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionDependencia() As String
            Get
                Return Me.descripcionDependenciaField
            End Get
            Set
                Me.descripcionDependenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idDependencia() As Integer
            Get
                Return Me.idDependenciaField
            End Get
            Set
                Me.idDependenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idDependenciaSpecified() As Boolean
            Get
                Return Me.idDependenciaFieldSpecified
            End Get
            Set
                Me.idDependenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root record of the lookup result. It combines scalar text fields, two Long identifiers
    ''' guarded by Specified flags, one dependencia object and two repeated-element arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a10.soap.ws.server.puc.sr/")>  _
    Public Class persona
        
        Private apellidoField As String
        
        ''' <summary>
        ''' Elements of nullable longs, so an element marked nil in the XML becomes a Nothing entry
        ''' instead of a 0.
        ''' </summary>
        Private claveInactivaAsociadaField() As System.Nullable(Of Long)
        
        ''' <summary>
        ''' Starts as Nothing and is filled only when a dependencia element is read, so callers must
        ''' check it before dereferencing.
        ''' </summary>
        Private dependenciaField As dependencia
        
        Private descripcionActividadPrincipalField As String
        
        ''' <summary>
        ''' Starts as Nothing, like every array field here, until the serializer or a caller assigns
        ''' it.
        ''' </summary>
        Private domicilioField() As domicilio
        
        Private estadoClaveField As String
        
        Private idActividadPrincipalField As Long
        
        ''' <summary>
        ''' True only when an idActividadPrincipal element was read or a caller sets it; it also
        ''' decides whether that element is written.
        ''' </summary>
        Private idActividadPrincipalFieldSpecified As Boolean
        
        Private idPersonaField As Long
        
        ''' <summary>
        ''' Presence flag for idPersona, so a missing element and a real 0 can be told apart.
        ''' </summary>
        Private idPersonaFieldSpecified As Boolean
        
        Private nombreField As String
        
        Private numeroDocumentoField As String
        
        Private razonSocialField As String
        
        Private tipoClaveField As String
        
        Private tipoDocumentoField As String
        
        Private tipoPersonaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set
                Me.apellidoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flat array with no wrapper element: each claveInactivaAsociada element in the XML
        ''' becomes one entry, in document order. IsNullable lets nil-marked items be kept as
        ''' Nothing slots.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("claveInactivaAsociada", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property claveInactivaAsociada() As System.Nullable(Of Long)()
            Get
                Return Me.claveInactivaAsociadaField
            End Get
            Set
                Me.claveInactivaAsociadaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dependencia() As dependencia
            Get
                Return Me.dependenciaField
            End Get
            Set
                Me.dependenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionActividadPrincipal() As String
            Get
                Return Me.descripcionActividadPrincipalField
            End Get
            Set
                Me.descripcionActividadPrincipalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same flat-array rule: one entry per domicilio element. Because IsNullable is set, an
        ''' entry can be Nothing, so a loop over this array must skip Nothing items before reading
        ''' their fields.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("domicilio", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property domicilio() As domicilio()
            Get
                Return Me.domicilioField
            End Get
            Set
                Me.domicilioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoClave() As String
            Get
                Return Me.estadoClaveField
            End Get
            Set
                Me.estadoClaveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idActividadPrincipal() As Long
            Get
                Return Me.idActividadPrincipalField
            End Get
            Set
                Me.idActividadPrincipalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept out of the XML by XmlIgnore. Set it True when building a persona to send, or
        ''' idActividadPrincipal is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idActividadPrincipalSpecified() As Boolean
            Get
                Return Me.idActividadPrincipalFieldSpecified
            End Get
            Set
                Me.idActividadPrincipalFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads 0 when absent; idPersonaSpecified tells whether the reply actually held an
        ''' idPersona element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idPersona() As Long
            Get
                Return Me.idPersonaField
            End Get
            Set
                Me.idPersonaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idPersonaSpecified() As Boolean
            Get
                Return Me.idPersonaFieldSpecified
            End Get
            Set
                Me.idPersonaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroDocumento() As String
            Get
                Return Me.numeroDocumentoField
            End Get
            Set
                Me.numeroDocumentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoClave() As String
            Get
                Return Me.tipoClaveField
            End Get
            Set
                Me.tipoClaveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDocumento() As String
            Get
                Return Me.tipoDocumentoField
            End Get
            Set
                Me.tipoDocumentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoPersona() As String
            Get
                Return Me.tipoPersonaField
            End Get
            Set
                Me.tipoPersonaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous getPersona call. The constructor is Friend, so only
    ''' code in this assembly builds it, passing the results array, the error, the cancelled flag
    ''' and the caller's state token.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getPersonaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call; index 0 holds the reply object.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary runs first, so a cancelled call throws
        ''' InvalidOperationException and a failed one throws TargetInvocationException wrapping the
        ''' error. Only after that check is results(0) cast, and the cast fails if that slot holds
        ''' another type.
        ''' </summary>
        Public ReadOnly Property Result() As personaReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),personaReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same wrapper as getPersonaCompletedEventArgs, but for the dummy operation, typed to
    ''' dummyReturn.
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
        
        ''' <summary>
        ''' Throws on error or cancellation before it touches results, then casts the first slot to
        ''' dummyReturn.
        ''' </summary>
        Public ReadOnly Property Result() As dummyReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dummyReturn)
            End Get
        End Property
    End Class
    
End Namespace
