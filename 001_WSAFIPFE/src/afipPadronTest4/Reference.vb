' Declares a SOAP client and the data classes the XML serializer fills from its replies. Callers
' construct PersonaServiceA4, which reads its endpoint from application settings, then either call
' dummy or getPersona and block, or start the matching Async method and handle the completed
' event. Both paths pass the operation name and an argument array to the SoapHttpClientProtocol
' base, which serializes them according to the method's attributes and returns an object array
' whose first entry is cast to the return type. Url and UseDefaultCredentials share one flag, so
' default credentials applied for a local endpoint are dropped when the URL moves elsewhere,
' unless the caller set them. The other classes are property bags, and each value-type member is
' paired with an XmlIgnore'd Specified flag that tells the serializer whether the element is
' present.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipPadronTest4
    
    ''' <summary>
    ''' Client proxy for the two operations of the PersonaServiceA4SoapBinding binding. The
    ''' synchronous methods block until the reply arrives. The Async methods return at once and
    ''' report through dummyCompleted or getPersonaCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PersonaServiceA4SoapBinding", [Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class PersonaServiceA4
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for dummyAsync. It is created on the first async call and reused
        ''' after that, so each call does not allocate a new delegate.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for getPersonaAsync, cached in the same way as the dummy callback.
        ''' </summary>
        Private getPersonaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller (or the non-local branch of the constructor) has decided
        ''' UseDefaultCredentials. While it stays False, moving Url from a local endpoint to a
        ''' non-local one switches default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from the settings entry WSAFIPFE_afipPadronTest4_PersonaServiceA4.
        ''' When that value points at a local endpoint, default credentials are turned on without
        ''' counting as an explicit choice.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter. The explicit flag is still
            ' False here, so the setter changes credentials only if the base Url already held a
            ' local address.
            Me.Url = My.MySettings.Default.WSAFIPFE_afipPadronTest4_PersonaServiceA4
            ' IsLocalFileSystemWebService calls New Uri, so a settings value that is not an
            ' absolute URI throws here and the constructor fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed UseDefaultCredentials setter also sets the explicit flag to True as
                ' a side effect.
                Me.UseDefaultCredentials = true
                ' This must come after the line above: it undoes that side effect, so a later
                ' change of Url to a non-local endpoint can still clear the credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set now, so later Url changes never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also reset credentials that were
        ''' turned on only because the old endpoint was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Example: the old URL has host localhost and port
                ' 8080, the flag is False, and the new host is another machine, so the credentials
                ' are cleared. If either URL has port 80, it does not count as local, because the
                ' test requires a port of 1024 or higher.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase instead of the shadowed property, so the explicit flag
                    ' stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored after the credential decision, because that decision compares
                ' the old base URL with the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by a caller is recorded as explicit.
        ''' The Url setter then leaves the credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Stores the value first. Setting the flag afterwards means assigning True or
                ' False both stop the Url setter from changing this value.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OndummyOperationCompleted once a call started by dummyAsync finishes, fails
        ''' or is cancelled.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Raised from OngetPersonaCompletedEventArgs' callback, OngetPersonaOperationCompleted,
        ''' when a getPersona call ends.
        ''' </summary>
        Public Event getPersonaCompleted As getPersonaCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped style: the arguments travel as child elements of a wrapper
        ''' element named after the operation, and the SOAPAction value is the empty string given as
        ''' the first argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a4.soap.ws.server.puc.sr/", ResponseNamespace:="http://a4.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> dummyReturn
            ' Invoke looks up this method by name, serializes the arguments, sends the request and
            ' deserializes the reply. New Object(-1) {} is an array with zero elements, because
            ' the operation takes no arguments. A SOAP fault or a transport error is raised as an
            ' exception here.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' The first entry in the results array is the value mapped from the "return" element.
            ' It is cast to dummyReturn, which is declared below.
            Return CType(results(0),dummyReturn)
        End Function
        
        ''' <summary>
        ''' Starts the call with no user state. The completion can then only be told apart from
        ''' other pending dummy calls by the order in which they arrive.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed through to the completed event, and it is also the key that
        ''' CancelAsync uses to cancel this call.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The check and the assignment are not synchronized. Concurrent first calls can each
            ' create a delegate, and the last assignment wins.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns right away. The base class runs the request and later calls
            ' dummyOperationCompleted with an InvokeCompletedEventArgs.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the state object the base class hands to the SendOrPostCallback. Here it is an
        ''' InvokeCompletedEventArgs that holds results, error, cancel status and user state.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the backing delegate field VB creates for the dummyCompleted
            ' event. It is Nothing when no handler is attached, and in that case the completion is
            ' dropped without building event arguments.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The cast throws InvalidCastException if arg is not an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on unchanged. When Error is set or Cancelled is True, the
                ' results array should not be read.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same wrapped literal style as dummy. The four arguments become unqualified
        ''' child elements named token, sign, cuitRepresentada and idPersona.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a4.soap.ws.server.puc.sr/", ResponseNamespace:="http://a4.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPersona(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idPersona As Long) As <System.Xml.Serialization.XmlElementAttribute("personaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> personaReturn
            ' The array must list the values in the order of the method's parameters, because
            ' Invoke matches them by position to the parameters it reflects from getPersona. Both
            ' Long values are boxed into the Object array.
            Dim results() As Object = Me.Invoke("getPersona", New Object() {token, sign, cuitRepresentada, idPersona})
            ' The reply element is named "personaReturn", as the return attribute shows, and its
            ' value is cast to the personaReturn type.
            Return CType(results(0),personaReturn)
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub getPersonaAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long)
            Me.getPersonaAsync(token, sign, cuitRepresentada, idPersona, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same four values as getPersona plus a userState object that is echoed back in
        ''' getPersonaCompleted and can be passed to CancelAsync.
        ''' </summary>
        Public Overloads Sub getPersonaAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long, ByVal userState As Object)
            ' The delegate is created once and then reused by every later call.
            If (Me.getPersonaOperationCompleted Is Nothing) Then
                Me.getPersonaOperationCompleted = AddressOf Me.OngetPersonaOperationCompleted
            End If
            ' The argument order here must match getPersona's parameter list, just as in the
            ' synchronous call, because the base class uses the same method description to
            ' serialize it.
            Me.InvokeAsync("getPersona", New Object() {token, sign, cuitRepresentada, idPersona}, Me.getPersonaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when a getPersona request started by getPersonaAsync completes,
        ''' fails or is cancelled.
        ''' </summary>
        Private Sub OngetPersonaOperationCompleted(ByVal arg As Object)
            ' getPersonaCompletedEvent is the event's backing field. With no subscriber, nothing
            ' is raised.
            If (Not (Me.getPersonaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data in getPersonaCompletedEventArgs so that
                ' subscribers get the same results, error, cancelled and userState values.
                RaiseEvent getPersonaCompleted(Me, New getPersonaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method only to forward to it. userState must be the same object given
        ''' to dummyAsync or getPersonaAsync.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local endpoint. Both the constructor and the Url
        ''' setter use this to decide whether default credentials are switched on or cleared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty count as not local, so those values never throw. Is
            ' compares references, so an empty string that is a different instance passes this
            ' check and reaches New Uri.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri accepts only an absolute URI, so a relative path or malformed text throws
            ' UriFormatException instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold. A host of localhost in any letter case with port 8080
            ' gives True. The same host on port 80, or any other host on port 8080, gives False. A
            ' URI with no explicit port gets its scheme's default port.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Deserialized result of dummy: three strings read from the elements appserver, authserver and
    ''' dbserver. A missing element leaves its property Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class dummyReturn
        
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        ''' <summary>
        ''' String members have no Specified flag. For these, Nothing already means the element was
        ''' absent, and the serializer omits a Nothing value when writing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XML shape for the telefono type: a Long, numero, with its presence flag, and two strings,
    ''' tipoLinea and tipoTelefono.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class telefono
        
        ''' <summary>
        ''' Defaults to 0 when the element is missing. numeroSpecified is the only way to tell a
        ''' missing element from an actual 0.
        ''' </summary>
        Private numeroField As Long
        
        ''' <summary>
        ''' Backing field for numeroSpecified. It is set to True during deserialization when a
        ''' numero element is read, and it controls whether numero is written.
        ''' </summary>
        Private numeroFieldSpecified As Boolean
        
        Private tipoLineaField As String
        
        Private tipoTelefonoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numero() As Long
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore stops the flag from becoming an element of its own. The serializer still uses
        ''' the property, by its name pattern, as the presence switch for numero. If a caller sets
        ''' numero but leaves this False, numero is left out of the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroSpecified() As Boolean
            Get
                Return Me.numeroFieldSpecified
            End Get
            Set
                Me.numeroFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoLinea() As String
            Get
                Return Me.tipoLineaField
            End Get
            Set
                Me.tipoLineaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoTelefono() As String
            Get
                Return Me.tipoTelefonoField
            End Get
            Set
                Me.tipoTelefonoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XML shape for the relacion type: two dates and two Long ids, each with a Specified flag,
    ''' plus the strings subtipoRelacion and tipoRelacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class relacion
        
        ''' <summary>
        ''' An unset Date holds Date.MinValue. ffRelacionSpecified tells whether the value was
        ''' actually received.
        ''' </summary>
        Private ffRelacionField As Date
        
        ''' <summary>
        ''' False unless ffRelacion was present in the XML or set by code. While it is False,
        ''' ffRelacion is not serialized, even if a date was assigned.
        ''' </summary>
        Private ffRelacionFieldSpecified As Boolean
        
        Private ffVencimientoField As Date
        
        Private ffVencimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A plain Long defaults to 0, so idPersonaSpecified separates a received 0 from a missing
        ''' element.
        ''' </summary>
        Private idPersonaField As Long
        
        Private idPersonaFieldSpecified As Boolean
        
        Private idPersonaAsociadaField As Long
        
        Private idPersonaAsociadaFieldSpecified As Boolean
        
        Private subtipoRelacionField As String
        
        Private tipoRelacionField As String
        
        ''' <summary>
        ''' Maps to the unqualified element ffRelacion, which has the xs:dateTime form the
        ''' XmlSerializer uses for Date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ffRelacion() As Date
            Get
                Return Me.ffRelacionField
            End Get
            Set
                Me.ffRelacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence switch for ffRelacion. Readers should test it before trusting the date, because
        ''' otherwise they see Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ffRelacionSpecified() As Boolean
            Get
                Return Me.ffRelacionFieldSpecified
            End Get
            Set
                Me.ffRelacionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ffVencimiento() As Date
            Get
                Return Me.ffVencimientoField
            End Get
            Set
                Me.ffVencimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ffVencimientoSpecified() As Boolean
            Get
                Return Me.ffVencimientoFieldSpecified
            End Get
            Set
                Me.ffVencimientoFieldSpecified = value
            End Set
        End Property
        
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
        Public Property idPersonaAsociada() As Long
            Get
                Return Me.idPersonaAsociadaField
            End Get
            Set
                Me.idPersonaAsociadaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idPersonaAsociadaSpecified() As Boolean
            Get
                Return Me.idPersonaAsociadaFieldSpecified
            End Get
            Set
                Me.idPersonaAsociadaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subtipoRelacion() As String
            Get
                Return Me.subtipoRelacionField
            End Get
            Set
                Me.subtipoRelacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoRelacion() As String
            Get
                Return Me.tipoRelacionField
            End Get
            Set
                Me.tipoRelacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XML shape for the regimen type: three strings and four Integer members, each Integer paired
    ''' with a Specified flag in the same way as in the other classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class regimen
        
        Private descripcionRegimenField As String
        
        ''' <summary>
        ''' Integer values default to 0. In this class, diaPeriodo, idImpuesto, idRegimen and
        ''' periodo each rely on their Specified flag to show whether a value was received.
        ''' </summary>
        Private diaPeriodoField As Integer
        
        Private diaPeriodoFieldSpecified As Boolean
        
        Private estadoField As String
        
        Private idImpuestoField As Integer
        
        Private idImpuestoFieldSpecified As Boolean
        
        Private idRegimenField As Integer
        
        Private idRegimenFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        Private tipoRegimenField As String
        
        ''' <summary>
        ''' Element names equal property names because XmlElementAttribute gives no name. Renaming a
        ''' property therefore changes the XML element it reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionRegimen() As String
            Get
                Return Me.descripcionRegimenField
            End Get
            Set
                Me.descripcionRegimenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diaPeriodo() As Integer
            Get
                Return Me.diaPeriodoField
            End Get
            Set
                Me.diaPeriodoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer when diaPeriodo is read. Code that builds a regimen to send must
        ''' set it to True, or diaPeriodo is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property diaPeriodoSpecified() As Boolean
            Get
                Return Me.diaPeriodoFieldSpecified
            End Get
            Set
                Me.diaPeriodoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idImpuestoSpecified() As Boolean
            Get
                Return Me.idImpuestoFieldSpecified
            End Get
            Set
                Me.idImpuestoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idRegimen() As Integer
            Get
                Return Me.idRegimenField
            End Get
            Set
                Me.idRegimenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idRegimenSpecified() As Boolean
            Get
                Return Me.idRegimenFieldSpecified
            End Get
            Set
                Me.idRegimenFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoRegimen() As String
            Get
                Return Me.tipoRegimenField
            End Get
            Set
                Me.tipoRegimenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XML shape for the impuesto type: the strings descripcionImpuesto and estado, the Date
    ''' ffInscripcion, and three Integer members, with a Specified flag for each non-string member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class impuesto
        
        Private descripcionImpuestoField As String
        
        Private diaPeriodoField As Integer
        
        Private diaPeriodoFieldSpecified As Boolean
        
        Private estadoField As String
        
        ''' <summary>
        ''' Unset it holds Date.MinValue. Check ffInscripcionSpecified before treating it as a real
        ''' date.
        ''' </summary>
        Private ffInscripcionField As Date
        
        Private ffInscripcionFieldSpecified As Boolean
        
        Private idImpuestoField As Integer
        
        Private idImpuestoFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionImpuesto() As String
            Get
                Return Me.descripcionImpuestoField
            End Get
            Set
                Me.descripcionImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diaPeriodo() As Integer
            Get
                Return Me.diaPeriodoField
            End Get
            Set
                Me.diaPeriodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property diaPeriodoSpecified() As Boolean
            Get
                Return Me.diaPeriodoFieldSpecified
            End Get
            Set
                Me.diaPeriodoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ffInscripcion() As Date
            Get
                Return Me.ffInscripcionField
            End Get
            Set
                Me.ffInscripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. Its name pairs it with ffInscripcion, and that
        ''' pairing decides whether the date element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ffInscripcionSpecified() As Boolean
            Get
                Return Me.ffInscripcionFieldSpecified
            End Get
            Set
                Me.ffInscripcionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idImpuestoSpecified() As Boolean
            Get
                Return Me.idImpuestoFieldSpecified
            End Get
            Set
                Me.idImpuestoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XML shape for the email type: three string properties, direccion, estado and tipoEmail. It
    ''' has no Specified flags, because a missing element simply leaves the property Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class email
        
        Private direccionField As String
        
        Private estadoField As String
        
        Private tipoEmailField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoEmail() As String
            Get
                Return Me.tipoEmailField
            End Get
            Set
                Me.tipoEmailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XML shape for the domicilio type: seven strings and one Integer, idProvincia, which is the
    ''' only member with a presence flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class domicilio
        
        Private codPostalField As String
        
        Private datoAdicionalField As String
        
        Private descripcionProvinciaField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' Defaults to 0 when idProvincia is absent. Use idProvinciaSpecified to tell that case
        ''' from a received 0.
        ''' </summary>
        Private idProvinciaField As Integer
        
        Private idProvinciaFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private tipoDatoAdicionalField As String
        
        Private tipoDomicilioField As String
        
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
        ''' Presence switch for idProvincia. A False value omits the element on output, whatever
        ''' idProvincia holds.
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
    ''' XML shape for the dependencia type: a description string and an Integer, idDependencia, with
    ''' its Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class dependencia
        
        Private descripcionDependenciaField As String
        
        Private idDependenciaField As Integer
        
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
    ''' XML shape for the categoria type: two strings and three Integer members, idCategoria,
    ''' idImpuesto and periodo, each with a Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class categoria
        
        Private descripcionCategoriaField As String
        
        Private estadoField As String
        
        Private idCategoriaField As Integer
        
        Private idCategoriaFieldSpecified As Boolean
        
        Private idImpuestoField As Integer
        
        Private idImpuestoFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionCategoria() As String
            Get
                Return Me.descripcionCategoriaField
            End Get
            Set
                Me.descripcionCategoriaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idCategoria() As Integer
            Get
                Return Me.idCategoriaField
            End Get
            Set
                Me.idCategoriaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idCategoriaSpecified() As Boolean
            Get
                Return Me.idCategoriaFieldSpecified
            End Get
            Set
                Me.idCategoriaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idImpuestoSpecified() As Boolean
            Get
                Return Me.idImpuestoFieldSpecified
            End Get
            Set
                Me.idImpuestoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XML shape for the actividad type: a description string, the Long idActividad, and three
    ''' Integer members, each non-string member paired with a Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class actividad
        
        Private descripcionActividadField As String
        
        ''' <summary>
        ''' This id is a Long, unlike the Integer ids in the other classes, so values above
        ''' Integer.MaxValue still deserialize.
        ''' </summary>
        Private idActividadField As Long
        
        Private idActividadFieldSpecified As Boolean
        
        Private nomencladorField As Integer
        
        Private nomencladorFieldSpecified As Boolean
        
        Private ordenField As Integer
        
        Private ordenFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionActividad() As String
            Get
                Return Me.descripcionActividadField
            End Get
            Set
                Me.descripcionActividadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idActividad() As Long
            Get
                Return Me.idActividadField
            End Get
            Set
                Me.idActividadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idActividadSpecified() As Boolean
            Get
                Return Me.idActividadFieldSpecified
            End Get
            Set
                Me.idActividadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nomenclador() As Integer
            Get
                Return Me.nomencladorField
            End Get
            Set
                Me.nomencladorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nomencladorSpecified() As Boolean
            Get
                Return Me.nomencladorFieldSpecified
            End Get
            Set
                Me.nomencladorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ordenSpecified() As Boolean
            Get
                Return Me.ordenFieldSpecified
            End Get
            Set
                Me.ordenFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last presence flag in this class. periodo is written only while this is True, and on
        ''' input it becomes True only when a periodo element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
