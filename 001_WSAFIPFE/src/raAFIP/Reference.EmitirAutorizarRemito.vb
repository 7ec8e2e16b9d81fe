' Defines data classes that XmlSerializer converts to and from the XML bodies of the remito web
' service. The classes have no logic: each property reads or writes one private backing field, and
' the serialization attributes decide all XML names and shapes. The classes named *ReturnType
' share one layout, a resultado value plus separate lists for errors and format errors, and some
' add observations or authorization data. The other classes hold an operation's input, and they
' nest into one another: EmitirRemitoType holds a TransporteType, which holds a
' ConductorRequestType, whose Item is either a national or a foreign driver object. Optional
' value-type elements are paired with a Boolean *Specified property, and that flag has to be set
' before the element is written.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace raAFIP
    
    ''' <summary>
    ''' XmlTypeAttribute puts this type in the service's XML namespace. The serializer matches
    ''' incoming elements by that namespace together with the unqualified child names below. By
    ''' default it ignores elements it does not recognise, so renaming a property or changing the
    ''' namespace makes that data arrive as Nothing instead of raising an error.
    ''' SerializableAttribute also allows runtime serialization, and DebuggerStepThrough stops the
    ''' debugger from stepping into the trivial accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class InformarContingenciaReturnType
        
        ''' <summary>
        ''' Outcome reported by the service. Callers read it together with the two error arrays,
        ''' because a response object that is not Nothing does not by itself show success.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Business errors, each a code with a description. This stays Nothing when the response
        ''' has no arrayErrores element, so loops must test for Nothing first, not only for Length =
        ''' 0.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors use CodigoDescripcionStringType, an item class different from
        ''' arrayErrores, so the two lists cannot share one array without converting their entries.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Form Unqualified writes and expects the child element with no namespace, even though the
        ''' parent type is in the service namespace. A qualified resultado element in a response
        ''' would not bind to this property.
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
        
        ''' <summary>
        ''' XmlArray with XmlArrayItem maps the array to a wrapper element named arrayErrores that
        ''' holds one codigoDescripcion element per entry. Because IsNullable is false, a Nothing
        ''' entry is skipped on write instead of being written as xsi:nil. A Nothing array leaves
        ''' out the whole wrapper.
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
        
        ''' <summary>
        ''' The items here are named codigoDescripcionString. The wrapper-and-item pattern of
        ''' arrayErrores still applies, but only elements with this item name fill the array.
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
    
    ''' <summary>
    ''' Holds a contingency report for a remito: the remito code, a contingency code, the goods that
    ''' were lost and free-text remarks. None of its members has a Specified flag, so codigoRemito
    ''' and tipoContingencia are always written, and they go out as 0 when never assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class InformarContingenciaType
        
        ''' <summary>
        ''' This is the only member that identifies the remito here. Long holds codes beyond
        ''' Integer's 2,147,483,647 limit.
        ''' </summary>
        Private codigoRemitoField As Long
        
        ''' <summary>
        ''' Plain Integer code. This class does not check which values are allowed before sending.
        ''' </summary>
        Private tipoContingenciaField As Integer
        
        ''' <summary>
        ''' Lost goods are written as mercaderia item elements. Leaving this Nothing omits
        ''' arrayMercaderiaPerdida completely, so a report with no lost goods needs no empty array.
        ''' </summary>
        Private arrayMercaderiaPerdidaField() As MercaderiaOrdenCantidadType
        
        ''' <summary>
        ''' Sent as given. Nothing omits the element, while an empty string still writes an empty
        ''' observaciones element.
        ''' </summary>
        Private observacionesField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoRemito() As Long
            Get
                Return Me.codigoRemitoField
            End Get
            Set
                Me.codigoRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoContingencia() As Integer
            Get
                Return Me.tipoContingenciaField
            End Get
            Set
                Me.tipoContingenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderiaPerdida() As MercaderiaOrdenCantidadType()
            Get
                Return Me.arrayMercaderiaPerdidaField
            End Get
            Set
                Me.arrayMercaderiaPerdidaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as the other return classes plus arrayObservaciones, so a driver change
    ''' can come back with observations as well as, or instead of, errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ModificarConductorReturnType
        
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Observations and errors both use codigoDescripcion items. The wrapper element name, not
        ''' the item name, decides which property an entry ends up in.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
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
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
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
    
    ''' <summary>
    ''' Holds a driver and vehicle change for a remito. The element here is named codRemito while
    ''' other classes use codigoRemito, so code that copies values between these classes must map
    ''' that name by hand.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ModificarConductorType
        
        Private codRemitoField As Long
        
        ''' <summary>
        ''' This wrapper's Item decides whether conductorNacional or conductorExtranjero is written
        ''' inside conductor. A Nothing wrapper omits conductor entirely.
        ''' </summary>
        Private conductorField As ConductorRequestType
        
        Private dominioVehiculoField As String
        
        ''' <summary>
        ''' Strings can already be Nothing, so the optional trailer domain needs no Specified flag.
        ''' Nothing leaves the element out.
        ''' </summary>
        Private dominioAcopladoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conductor() As ConductorRequestType
            Get
                Return Me.conductorField
            End Get
            Set
                Me.conductorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioVehiculo() As String
            Get
                Return Me.dominioVehiculoField
            End Get
            Set
                Me.dominioVehiculoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioAcoplado() As String
            Get
                Return Me.dominioAcopladoField
            End Get
            Set
                Me.dominioAcopladoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Models an XML choice: one of two element names appears inside conductor, and Item holds the
    ''' object for whichever one it is.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConductorRequestType
        
        ''' <summary>
        ''' Typed as Object so that either driver class can occupy it. With Option Strict Off,
        ''' callers can read members from it late-bound, and those reads fail only at run time if
        ''' the object is the other variant.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The two XmlElement attributes map each runtime type to an element name:
        ''' ConductorExtranjeroRequestType is written as conductorExtranjero and
        ''' ConductorNacionalRequestType as conductorNacional. Any other type makes serialization
        ''' throw InvalidOperationException. On read, the element name picks the class, so a
        ''' conductorNacional element holding cuitConductor 12345678901 produces a
        ''' ConductorNacionalRequestType whose cuitConductor is 12345678901.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("conductorExtranjero", GetType(ConductorExtranjeroRequestType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("conductorNacional", GetType(ConductorNacionalRequestType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                ' Returns the object as stored. Callers use a TypeOf check to learn which variant
                ' arrived.
                Return Me.itemField
            End Get
            Set
                ' Assignment does no type check. A wrong type is accepted here and rejected only
                ' when the object is serialized.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies a foreign driver by document and name, stored as three strings. None of them is
    ''' validated here, and any string left Nothing is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConductorExtranjeroRequestType
        
        ''' <summary>
        ''' Because this is a String and not a number, leading zeros and letters in the document
        ''' survive the round trip.
        ''' </summary>
        Private cedulaConductorField As String
        
        Private nombreConductorField As String
        
        Private apellidoConductorField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cedulaConductor() As String
            Get
                Return Me.cedulaConductorField
            End Get
            Set
                Me.cedulaConductorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreConductor() As String
            Get
                Return Me.nombreConductorField
            End Get
            Set
                Me.nombreConductorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellidoConductor() As String
            Get
                Return Me.apellidoConductorField
            End Get
            Set
                Me.apellidoConductorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies a national driver by one numeric CUIT. Unlike the foreign variant, it carries no
    ''' name fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConductorNacionalRequestType
        
        ''' <summary>
        ''' Held as Long because an 11-digit CUIT such as 30123456789 is larger than Integer's
        ''' maximum of 2,147,483,647. With no Specified flag, an unset value is sent as 0.
        ''' </summary>
        Private cuitConductorField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitConductor() As Long
            Get
                Return Me.cuitConductorField
            End Get
            Set
                Me.cuitConductorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of confirming receipt of goods. Its members match InformarContingenciaReturnType and
    ''' AutorizarRemitoReturnType, but it is a separate class, so an instance of one cannot be
    ''' assigned to a variable of another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConfirmarRecepcionMercaderiaReturnType
        
        Private resultadoField As ResultadoSimpleType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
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
    
    ''' <summary>
    ''' Result of an authorization by the holder. It carries only the outcome and the two error
    ''' lists, with no remito data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class AutorizarRemitoReturnType
        
        Private resultadoField As ResultadoSimpleType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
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
    
    ''' <summary>
    ''' Holds the holder's decision for one remito, identified by codigoRemito, with the decision
    ''' stored in autorizar.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class AutorizarRemitoTitularType
        
        ''' <summary>
        ''' Always written, because there is no Specified flag. An instance that was never filled in
        ''' sends codigoRemito 0.
        ''' </summary>
        Private codigoRemitoField As Long
        
        Private autorizarField As SiNoSimpleType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoRemito() As Long
            Get
                Return Me.codigoRemitoField
            End Get
            Set
                Me.codigoRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property autorizar() As SiNoSimpleType
            Get
                Return Me.autorizarField
            End Get
            Set
                Me.autorizarField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups a driver and the vehicle domains. EmitirRemitoType embeds it as transporte, and its
    ''' three members match ModificarConductorType minus the remito code, so values can be copied
    ''' across member by member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class TransporteType
        
        Private conductorField As ConductorRequestType
        
        Private dominioVehiculoField As String
        
        Private dominioAcopladoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conductor() As ConductorRequestType
            Get
                Return Me.conductorField
            End Get
            Set
                Me.conductorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioVehiculo() As String
            Get
                Return Me.dominioVehiculoField
            End Get
            Set
                Me.dominioVehiculoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioAcoplado() As String
            Get
                Return Me.dominioAcopladoField
            End Get
            Set
                Me.dominioAcopladoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Links transport data and a trip start date to an existing remito code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class EmitirRemitoType
        
        Private codigoRemitoField As Long
        
        ''' <summary>
        ''' Nothing omits transporte. Otherwise the serializer walks into conductor and then into
        ''' its Item.
        ''' </summary>
        Private transporteField As TransporteType
        
        ''' <summary>
        ''' Backing value for the date. A Date can never be Nothing, so whether it is sent depends
        ''' only on the flag below.
        ''' </summary>
        Private fechaInicioViajeField As Date
        
        ''' <summary>
        ''' Backing flag for fechaInicioViajeSpecified. It starts as False.
        ''' </summary>
        Private fechaInicioViajeFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoRemito() As Long
            Get
                Return Me.codigoRemitoField
            End Get
            Set
                Me.codigoRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transporte() As TransporteType
            Get
                Return Me.transporteField
            End Get
            Set
                Me.transporteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the calendar day and drops the time of day. A value with time
        ''' 14:30 goes out as the day alone, and when read back its time part is midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioViaje() As Date
            Get
                ' Returns the stored date even when fechaInicioViajeSpecified is False. Readers
                ' must check the flag to know whether a date was actually received.
                Return Me.fechaInicioViajeField
            End Get
            Set
                ' Setting the date does not change fechaInicioViajeSpecified, because the two are
                ' independent.
                Me.fechaInicioViajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer looks for a Boolean named after the property plus Specified. When it is
        ''' False, fechaInicioViaje is left out on write; on read it is set to True only if the
        ''' element was present. Since it defaults to False, assigning the date alone sends no date,
        ''' so set this to True as well. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaInicioViajeSpecified() As Boolean
            Get
                Return Me.fechaInicioViajeFieldSpecified
            End Get
            Set
                Me.fechaInicioViajeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Authorization data for a remito. Four members have Specified flags: codigoRemito,
    ''' nroComprobante, codigoAutorizacion and fechaEmision. idTipoComprobante, fechaVencimiento and
    ''' estado have none, so a missing idTipoComprobante stays 0 and a missing fechaVencimiento
    ''' stays at the minimum Date value, and neither can be told apart from a received value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoDatosAutorizacionType
        
        Private codigoRemitoField As Long
        
        ''' <summary>
        ''' Check this before trusting codigoRemito. After reading a response, False means the
        ''' element was absent and the 0 in the Long is only the default.
        ''' </summary>
        Private codigoRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Follows the same flag rule as codigoRemito. As a Long it keeps numbers beyond Integer
        ''' range intact.
        ''' </summary>
        Private nroComprobanteField As Long
        
        Private nroComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified flag, so it is always written and always read as a number, with 0 when
        ''' the element is absent.
        ''' </summary>
        Private idTipoComprobanteField As Long
        
        ''' <summary>
        ''' The value is meaningful only when codigoAutorizacionSpecified is True. Otherwise it is
        ''' just the Long default of 0.
        ''' </summary>
        Private codigoAutorizacionField As Long
        
        Private codigoAutorizacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' fechaEmision is written as a calendar day only, and only when fechaEmisionSpecified is
        ''' True.
        ''' </summary>
        Private fechaEmisionField As Date
        
        Private fechaEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified flag. If it is never assigned before this object is serialized, the
        ''' minimum Date value is written as the day.
        ''' </summary>
        Private fechaVencimientoField As Date
        
        ''' <summary>
        ''' A free string. This class defines no fixed set of values for it.
        ''' </summary>
        Private estadoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoRemito() As Long
            Get
                Return Me.codigoRemitoField
            End Get
            Set
                Me.codigoRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoRemitoSpecified() As Boolean
            Get
                Return Me.codigoRemitoFieldSpecified
            End Get
            Set
                Me.codigoRemitoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Long
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroComprobanteSpecified() As Boolean
            Get
                Return Me.nroComprobanteFieldSpecified
            End Get
            Set
                Me.nroComprobanteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idTipoComprobante() As Long
            Get
                Return Me.idTipoComprobanteField
            End Get
            Set
                Me.idTipoComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoAutorizacion() As Long
            Get
                Return Me.codigoAutorizacionField
            End Get
            Set
                Me.codigoAutorizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoAutorizacionSpecified() As Boolean
            Get
                Return Me.codigoAutorizacionFieldSpecified
            End Get
            Set
                Me.codigoAutorizacionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaEmisionSpecified() As Boolean
            Get
                Return Me.fechaEmisionFieldSpecified
            End Get
            Set
                Me.fechaEmisionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimiento() As Date
            Get
                Return Me.fechaVencimientoField
            End Get
            Set
                Me.fechaVencimientoField = value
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
    End Class
    
    ''' <summary>
    ''' The fullest return shape. Besides resultado and the three lists it carries
    ''' remitoDatosAutorizacion, which is Nothing when the response lacks that element, so code that
    ''' reads codigoAutorizacion has to check for Nothing first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoReturnType
        
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Reading this nested object still requires checking its own Specified flags before using
        ''' codigoRemito, nroComprobante, codigoAutorizacion or fechaEmision.
        ''' </summary>
        Private remitoDatosAutorizacionField As RemitoDatosAutorizacionType
        
        ''' <summary>
        ''' Observations have their own wrapper, so a response can carry observations and errors
        ''' together, and each list is filled independently.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitoDatosAutorizacion() As RemitoDatosAutorizacionType
            Get
                Return Me.remitoDatosAutorizacionField
            End Get
            Set
                Me.remitoDatosAutorizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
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
    
    ''' <summary>
    ''' One goods line of a remito. Its three Integer members have no Specified flag, so a line that
    ''' was never filled in sends orden 0, anioZafra 0 and cantidad 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class MercaderiaAltaType
        
        ''' <summary>
        ''' Distinguishes lines within arrayMercaderias. Nothing here checks that the values are
        ''' unique or consecutive, so the caller has to assign them.
        ''' </summary>
        Private ordenField As Integer
        
        Private anioZafraField As Integer
        
        ''' <summary>
        ''' An Integer, so fractional amounts cannot be represented in this member.
        ''' </summary>
        Private cantidadField As Integer
        
        ''' <summary>
        ''' tipoProducto, unidadMedida and tipoEmbalaje are strings sent exactly as given. A Nothing
        ''' value drops the element instead of sending an empty one.
        ''' </summary>
        Private tipoProductoField As String
        
        Private unidadMedidaField As String
        
        Private tipoEmbalajeField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property anioZafra() As Integer
            Get
                Return Me.anioZafraField
            End Get
            Set
                Me.anioZafraField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidad() As Integer
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoProducto() As String
            Get
                Return Me.tipoProductoField
            End Get
            Set
                Me.tipoProductoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoEmbalaje() As String
            Get
                Return Me.tipoEmbalajeField
            End Get
            Set
                Me.tipoEmbalajeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Core data of a new remito: issuing point, holder of the goods, an optional authorized CUIT,
    ''' maquila number, receptor, viaje, goods lines, amount and comments. Three members are
    ''' optional through Specified flags: esEntregaMostrador, cuitTitularMercaderia and
    ''' cuitAutorizadoRetirar. puntoEmision and tipoTitularMercaderia are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoBaseType
        
        Private esEntregaMostradorField As SiNoSimpleType
        
        ''' <summary>
        ''' While this is False, esEntregaMostrador is not written at all, whatever value the
        ''' property holds.
        ''' </summary>
        Private esEntregaMostradorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always written. Because there is no Specified flag, 0 goes out if the caller never
        ''' assigns it.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private cuitTitularMercaderiaField As Long
        
        ''' <summary>
        ''' Leave this False to omit the holder CUIT. Assigning cuitTitularMercaderia without
        ''' setting the flag sends nothing.
        ''' </summary>
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        ''' <summary>
        ''' An Integer code that is always written, unlike the CUIT above it. An unset value is sent
        ''' as 0.
        ''' </summary>
        Private tipoTitularMercaderiaField As Integer
        
        ''' <summary>
        ''' Kept as a String although the XML type is integer. DataType integer maps to xs:integer,
        ''' which has no size limit, so the value travels as text: 12345 is written as 12345. Under
        ''' the XML Schema rules it may contain only digits and an optional sign.
        ''' </summary>
        Private numeroMaquilaField As String
        
        Private cuitAutorizadoRetirarField As Long
        
        ''' <summary>
        ''' Backing flag for cuitAutorizadoRetirarSpecified. The CUIT is sent only when this is
        ''' True.
        ''' </summary>
        Private cuitAutorizadoRetirarFieldSpecified As Boolean
        
        ''' <summary>
        ''' receptor and viaje are nested objects. Each one is omitted when Nothing, and otherwise
        ''' the serializer writes its members inside the element.
        ''' </summary>
        Private receptorField As ReceptorComplexType
        
        Private viajeField As ViajeType
        
        Private arrayMercaderiasField() As MercaderiaAltaType
        
        ''' <summary>
        ''' A String and not a number, so its decimal separator and precision are exactly what the
        ''' caller supplies. Nothing here formats or checks it.
        ''' </summary>
        Private importeCotField As String
        
        Private comentariosField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esEntregaMostrador() As SiNoSimpleType
            Get
                Return Me.esEntregaMostradorField
            End Get
            Set
                Me.esEntregaMostradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esEntregaMostradorSpecified() As Boolean
            Get
                Return Me.esEntregaMostradorFieldSpecified
            End Get
            Set
                Me.esEntregaMostradorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularMercaderia() As Long
            Get
                Return Me.cuitTitularMercaderiaField
            End Get
            Set
                Me.cuitTitularMercaderiaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularMercaderiaSpecified() As Boolean
            Get
                Return Me.cuitTitularMercaderiaFieldSpecified
            End Get
            Set
                Me.cuitTitularMercaderiaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoTitularMercaderia() As Integer
            Get
                Return Me.tipoTitularMercaderiaField
            End Get
            Set
                Me.tipoTitularMercaderiaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property numeroMaquila() As String
            Get
                Return Me.numeroMaquilaField
            End Get
            Set
                Me.numeroMaquilaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAutorizadoRetirar() As Long
            Get
                Return Me.cuitAutorizadoRetirarField
            End Get
            Set
                Me.cuitAutorizadoRetirarField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitAutorizadoRetirarSpecified() As Boolean
            Get
                Return Me.cuitAutorizadoRetirarFieldSpecified
            End Get
            Set
                Me.cuitAutorizadoRetirarFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property receptor() As ReceptorComplexType
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set
                Me.viajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each goods line is written as a mercaderia element inside arrayMercaderias. The item
        ''' name is the same as in the lost-goods list of InformarContingenciaType, but the item
        ''' classes differ.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderias() As MercaderiaAltaType()
            Get
                Return Me.arrayMercaderiasField
            End Get
            Set
                Me.arrayMercaderiasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCot() As String
            Get
                Return Me.importeCotField
            End Get
            Set
                Me.importeCotField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like importeCot and numeroMaquila, comentarios is omitted when Nothing, since these
        ''' String members rely on Nothing instead of a Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comentarios() As String
            Get
                Return Me.comentariosField
            End Get
            Set
                Me.comentariosField = value
            End Set
        End Property
    End Class
End Namespace
