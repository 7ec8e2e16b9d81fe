' Defines the shapes that XmlSerializer reads and writes as SOAP message bodies for a remito
' service. The request types cover issuing a remito, answering an authorization, reporting a
' contingency and changing the driver; the reply types return a resultado with error and
' observation lists. Each class is only private fields behind public properties, and the
' attributes on each property set the XML element name, namespace qualification, list wrapping and
' date format. Requests nest: EmitirRemitoType holds a TransporteType, which holds a
' ConductorRequestType, which holds one of two driver classes. Optional value-typed elements go
' out only when their paired ...Specified flag is True.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace raAFIPTest
    
    ''' <summary>
    ''' Reply to a contingency report, made of a resultado and two error lists. Every class in this
    ''' file has the same attribute set. XmlType puts the type in the service namespace, and
    ''' Serializable lets the runtime serializers copy it. DebuggerStepThrough makes the debugger
    ''' step over the accessors, and DesignerCategory "code" keeps the editor from opening the class
    ''' in a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class InformarContingenciaReturnType
        
        ''' <summary>
        ''' Backing field only. XmlSerializer works through public properties, so it reads and
        ''' writes this value through resultado and never touches the field directly.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Stays Nothing when the reply has no arrayErrores element, because an absent list does
        ''' not become an empty array. Callers must test for Nothing before looping.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Filled from its own wrapper element, separate from arrayErrores, so each list can be
        ''' Nothing or populated regardless of the other.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Form Unqualified writes the child element with no namespace prefix, so only the type
        ''' sits in the service namespace. No ElementName is given, so the element name is the
        ''' property name, and renaming the property changes the XML the service sees.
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
        ''' XmlArray with XmlArrayItem gives two levels: a wrapper named arrayErrores holding one
        ''' codigoDescripcion element per entry. With IsNullable false, a Nothing entry is left out
        ''' instead of being written as nil. A Nothing array drops the wrapper entirely, while a
        ''' zero-length array writes an empty wrapper.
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
        ''' Same wrapper-and-item layout as arrayErrores, except the items are named
        ''' codigoDescripcionString. The serializer tells the two lists apart by both the wrapper
        ''' and the item names.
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
    ''' Request body that reports a contingency on one remito. It carries the remito code, a
    ''' contingency kind code, the lost goods and free-text remarks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class InformarContingenciaType
        
        ''' <summary>
        ''' A Long with no Specified partner, so it is always written, and an unset value goes out
        ''' as 0.
        ''' </summary>
        Private codigoRemitoField As Long
        
        ''' <summary>
        ''' Always written, like codigoRemito, so it is 0 if never set. This class does not check
        ''' which codes are accepted.
        ''' </summary>
        Private tipoContingenciaField As Integer
        
        ''' <summary>
        ''' Each lost item becomes a mercaderia element inside an arrayMercaderiaPerdida wrapper.
        ''' Leaving the array Nothing omits the wrapper from the request.
        ''' </summary>
        Private arrayMercaderiaPerdidaField() As MercaderiaOrdenCantidadType
        
        ''' <summary>
        ''' A reference type, so Nothing leaves the observaciones element out of the request instead
        ''' of sending it.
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
    ''' Reply to a driver change. It has resultado and the two error lists like the other replies,
    ''' plus an arrayObservaciones list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ModificarConductorReturnType
        
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Observations and errors both use codigoDescripcion items. Only the wrapper names
        ''' arrayObservaciones and arrayErrores tell them apart, and those come from the property
        ''' names, so both names must stay as they are.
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
        
        ''' <summary>
        ''' Null when absent from the reply, like the error lists. A reply can therefore carry
        ''' observations with no errors, or the reverse.
        ''' </summary>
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
    ''' Request to change the driver and vehicles of a remito. It holds the same conductor,
    ''' dominioVehiculo and dominioAcoplado members as TransporteType, but flat beside codRemito
    ''' instead of nested in a transporte element. A TransporteType object therefore cannot be
    ''' passed in its place; its values have to be copied across.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ModificarConductorType
        
        ''' <summary>
        ''' The element is named codRemito, not codigoRemito as in the other requests, because the
        ''' name follows the property. Code copied from another request must keep this spelling.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' Holds one driver choice. ConductorRequestType decides from the runtime type of its Item
        ''' whether the element is written as conductorNacional or conductorExtranjero.
        ''' </summary>
        Private conductorField As ConductorRequestType
        
        Private dominioVehiculoField As String
        
        ''' <summary>
        ''' Independent of dominioVehiculo. Either can be Nothing on its own, and a Nothing string
        ''' omits just that element.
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
    ''' Carries a choice between two driver classes in a single Object property, because the two
    ''' classes share no base type here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConductorRequestType
        
        ''' <summary>
        ''' Typed as Object so it can hold either driver class. When Nothing, no driver element is
        ''' written inside conductor.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The two XmlElement attributes map runtime type to element name:
        ''' ConductorNacionalRequestType is written as conductorNacional and
        ''' ConductorExtranjeroRequestType as conductorExtranjero. Assigning any other type makes
        ''' serialization throw InvalidOperationException. When reading, the element name decides
        ''' which class is created, so callers test the result with TypeOf ... Is before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("conductorNacional", GetType(ConductorNacionalRequestType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("conductorExtranjero", GetType(ConductorExtranjeroRequestType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The foreign branch of ConductorRequestType.Item. It identifies the driver with text fields
    ''' instead of the single Long used by ConductorNacionalRequestType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConductorExtranjeroRequestType
        
        ''' <summary>
        ''' Kept as text, so leading zeros and non-digit characters pass through unchanged. The
        ''' class does no format check.
        ''' </summary>
        Private cedulaConductorField As String
        
        ''' <summary>
        ''' Name and surname are separate elements. Each one is omitted when left Nothing, so a
        ''' partly filled driver still serializes without error.
        ''' </summary>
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
    ''' The national branch of ConductorRequestType.Item, identified by one number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConductorNacionalRequestType
        
        ''' <summary>
        ''' A Long is written as plain digits, so 12345678901 goes out exactly as 12345678901 with
        ''' no separators. Leading zeros cannot be represented, and an unset value is sent as 0.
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
    ''' Reply to a goods-receipt confirmation. It has the same three members as
    ''' InformarContingenciaReturnType and no observations list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConfirmarRecepcionMercaderiaReturnType
        
        ''' <summary>
        ''' Filled from the reply's resultado element. The error arrays that follow are independent
        ''' of it as far as this class goes: nothing here ties their presence to its value.
        ''' </summary>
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
    ''' Reply to an authorization answer. Its members are the same as in
    ''' ConfirmarRecepcionMercaderiaReturnType, but the two classes are separate and neither can be
    ''' assigned to the other.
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
    ''' Request carrying a remito code and a SiNoSimpleType answer in autorizar.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class AutorizarRemitoTitularType
        
        Private codigoRemitoField As Long
        
        ''' <summary>
        ''' Unlike esEntregaMostrador in RemitoBaseType, this SiNoSimpleType member has no Specified
        ''' flag. The serializer never leaves it out for that reason, so the caller must set it
        ''' deliberately.
        ''' </summary>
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
    ''' Transport details nested under EmitirRemitoType.transporte: a driver choice and two vehicle
    ''' domains, in that element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class TransporteType
        
        ''' <summary>
        ''' Nothing here omits the conductor element. A non-Nothing value whose Item is Nothing
        ''' still writes an empty conductor element.
        ''' </summary>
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
    ''' Request to issue a remito by its code. It carries transport data and a trip start date that
    ''' is optional through the Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class EmitirRemitoType
        
        Private codigoRemitoField As Long
        
        ''' <summary>
        ''' Sent as a nested transporte element. When Nothing, the whole transport block is absent
        ''' from the request.
        ''' </summary>
        Private transporteField As TransporteType
        
        ''' <summary>
        ''' Its value is ignored on output unless fechaInicioViajeFieldSpecified is True. While
        ''' unset it holds Date.MinValue.
        ''' </summary>
        Private fechaInicioViajeField As Date
        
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
        ''' DataType date writes only the calendar part in yyyy-MM-dd form. A Date that also holds
        ''' 14:30 goes out with the time removed, and reading it back gives midnight of that day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioViaje() As Date
            Get
                Return Me.fechaInicioViajeField
            End Get
            Set
                Me.fechaInicioViajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This follows XmlSerializer's Specified convention. When False, fechaInicioViaje is not
        ''' written; after a read, the flag is True only if the element was present. XmlIgnore keeps
        ''' the flag from becoming an element itself. Setting fechaInicioViaje does not set this
        ''' flag, so callers must set both.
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
    ''' Authorization data returned inside RemitoReturnType. Four of its members can be marked
    ''' absent through Specified flags: codigoRemito, nroComprobante, codigoAutorizacion and
    ''' fechaEmision. idTipoComprobante and fechaVencimiento have no such flag, and estado is
    ''' Nothing when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoDatosAutorizacionType
        
        ''' <summary>
        ''' If the reply has no codigoRemito element, this stays 0 and codigoRemitoSpecified stays
        ''' False. Test the flag rather than the value to tell a missing element from a real 0.
        ''' </summary>
        Private codigoRemitoField As Long
        
        Private codigoRemitoFieldSpecified As Boolean
        
        Private nroComprobanteField As Long
        
        Private nroComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified partner. If the element is missing from a reply, this keeps 0, which looks
        ''' the same as a real 0.
        ''' </summary>
        Private idTipoComprobanteField As Long
        
        Private codigoAutorizacionField As Long
        
        Private codigoAutorizacionFieldSpecified As Boolean
        
        Private fechaEmisionField As Date
        
        Private fechaEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified flag either. A missing element leaves Date.MinValue, and a present one is
        ''' read as a date with no time.
        ''' </summary>
        Private fechaVencimientoField As Date
        
        ''' <summary>
        ''' Nothing when the reply has no estado element. The text is kept exactly as received, with
        ''' no mapping to a fixed set of values.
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
        
        ''' <summary>
        ''' Set True by the serializer only when the reply carried codigoRemito. XmlIgnore keeps the
        ''' flag off the wire.
        ''' </summary>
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
        
        ''' <summary>
        ''' Same role as codigoRemitoSpecified, for nroComprobante.
        ''' </summary>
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
        
        ''' <summary>
        ''' True only if the reply included codigoAutorizacion. Read the value only when this is
        ''' set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoAutorizacionSpecified() As Boolean
            Get
                Return Me.codigoAutorizacionFieldSpecified
            End Get
            Set
                Me.codigoAutorizacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only the date part is read and written, as with fechaInicioViaje. fechaEmisionSpecified
        ''' tells whether the element was present.
        ''' </summary>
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
    ''' Reply that returns a nested RemitoDatosAutorizacionType alongside resultado and three
    ''' codigoDescripcion-style lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoReturnType
        
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Nothing if the reply has no remitoDatosAutorizacion element. Check for Nothing before
        ''' reading any of its Specified flags.
        ''' </summary>
        Private remitoDatosAutorizacionField As RemitoDatosAutorizacionType
        
        ''' <summary>
        ''' Same item name as arrayErrores. Only the wrapper element tells observations from errors.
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
    ''' One goods line for a remito, written as a mercaderia element inside
    ''' RemitoBaseType.arrayMercaderias.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class MercaderiaAltaType
        
        ''' <summary>
        ''' orden numbers the line within the list. Nothing here keeps it unique or in step with the
        ''' line's position in the array.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' The three Integer members have no Specified flags, so each is always written, and 0 goes
        ''' out for any left unset.
        ''' </summary>
        Private anioZafraField As Integer
        
        Private cantidadField As Integer
        
        ''' <summary>
        ''' The three String codes are sent as given. Each is omitted when Nothing, and none is
        ''' checked against allowed values here.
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
    ''' Core remito data: issue point, goods holder, receiver, trip, goods lines, amount and
    ''' comments. esEntregaMostrador, cuitTitularMercaderia and cuitAutorizadoRetirar are optional
    ''' through Specified flags. puntoEmision and tipoTitularMercaderia are always sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoBaseType
        
        ''' <summary>
        ''' Written only when esEntregaMostradorSpecified is True. Otherwise the element is left out
        ''' whatever value this field holds.
        ''' </summary>
        Private esEntregaMostradorField As SiNoSimpleType
        
        Private esEntregaMostradorFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified flag, so this is always written. A request built without setting it sends
        ''' 0.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        ''' <summary>
        ''' Needs cuitTitularMercaderiaSpecified set to True to be sent. Assigning a number alone
        ''' leaves it out of the XML.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        Private tipoTitularMercaderiaField As Integer
        
        ''' <summary>
        ''' A String mapped to xs:integer. xs:integer has no size limit, so the serializer holds it
        ''' as text rather than converting it into one of the CLR's fixed-size numeric types. When
        ''' Nothing, the element is omitted.
        ''' </summary>
        Private numeroMaquilaField As String
        
        ''' <summary>
        ''' Optional like cuitTitularMercaderia. It is sent only when cuitAutorizadoRetirarSpecified
        ''' is True, and it stays 0 with the flag False after a read that lacks it.
        ''' </summary>
        Private cuitAutorizadoRetirarField As Long
        
        Private cuitAutorizadoRetirarFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested complex elements: receptor and viaje are written as child blocks when set and
        ''' omitted when Nothing.
        ''' </summary>
        Private receptorField As ReceptorComplexType
        
        Private viajeField As ViajeType
        
        Private arrayMercaderiasField() As MercaderiaAltaType
        
        ''' <summary>
        ''' Sent as text exactly as given, with no numeric formatting or culture conversion, so the
        ''' caller controls digits and decimal separator.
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
        ''' Goods lines go in an arrayMercaderias wrapper with one mercaderia element each. Nothing
        ''' entries are skipped, and a Nothing array omits the wrapper.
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
        ''' Free text. It is omitted when Nothing and is the last element in the order the
        ''' properties are declared.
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
