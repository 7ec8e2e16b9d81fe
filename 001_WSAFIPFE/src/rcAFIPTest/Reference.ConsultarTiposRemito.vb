' Defines the XML shapes of the replies a SOAP client reads back from the remito web service:
' catalog lookups that return code and description lists, the full remito record, and the result
' of reporting a contingency. XmlSerializer fills each class from the reply, matching unqualified
' element names from the attributes inside the service namespace set on every type. Every catalog
' reply pairs its list with one or two error arrays, so the list should be read only after the
' error arrays are checked. Value-type members that may be absent carry a companion Specified flag
' that the serializer sets on read and consults on write. The classes are Partial, so other files
' can add members to them.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarTiposCarneReturnType
        
        ''' <summary>
        ''' Catalog rows of this reply. XmlSerializer builds this array from the arrayTiposCarne
        ''' wrapper element. It stays Nothing when the wrapper is missing and becomes a zero-length
        ''' array when the wrapper is present but has no items.
        ''' </summary>
        Private arrayTiposCarneField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Errors reported by the service, read from codigoDescripcion items. They are held apart
        ''' from the format errors below because the two arrays use different item types.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors use the codigoDescripcionString item name, the same name as the catalog
        ''' rows above. Both arrays therefore hold CodigoDescripcionStringType, and only the wrapper
        ''' element decides which array an item lands in.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' XmlArray names the wrapper after the property and XmlArrayItem names each child, so the
        ''' reply is read as arrayTiposCarne holding codigoDescripcionString elements, with no
        ''' namespace on either because Form is Unqualified. IsNullable false means a Nothing entry
        ''' in the array is skipped when writing instead of becoming an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayTiposCarne() As CodigoDescripcionStringType()
            Get
                ' Returns the stored array reference itself, so a caller that edits the elements
                ' changes this object's content.
                Return Me.arrayTiposCarneField
            End Get
            Set
                ' Stores the array as given, with no copy or check. Assigning Nothing makes the
                ' serializer omit the whole arrayTiposCarne wrapper on write.
                Me.arrayTiposCarneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The item name must match the reply exactly, including case. If it differed, the
        ''' serializer would skip the service's elements as unknown and leave this property Nothing
        ''' even when errors were sent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Nothing here means the reply carried no arrayErrores element. An empty array
                ' means the element was present with no items.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper and item naming as arrayTiposCarne. The serializer does not mix the two
        ''' arrays because each one is bound to its own wrapper element name.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                ' Replacing this array after deserialization has no effect on the service. These
                ' objects only carry the reply that was received.
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarPuntosEmisionReturnType
        
        ''' <summary>
        ''' Points of emission are read as codigoDescripcion items. They share CodigoDescripcionType
        ''' with arrayErrores rather than with the format errors, unlike the carne reply above,
        ''' whose list uses the string variant.
        ''' </summary>
        Private arrayPuntosEmisionField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' The wrapper is arrayPuntosEmision and each child is codigoDescripcion, both unqualified.
        ''' Renaming the property without adding an explicit ElementName to XmlArray would change
        ''' the expected wrapper name and leave this list Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayPuntosEmision() As CodigoDescripcionType()
            Get
                Return Me.arrayPuntosEmisionField
            End Get
            Set
                Me.arrayPuntosEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Both this array and arrayPuntosEmision use the item name codigoDescripcion. Only their
        ''' wrapper elements keep service errors out of the points list.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds format errors as codigoDescripcionString items, separate from arrayErrores, which
        ''' uses the other item type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarCodigosDomicilioReturnType
        
        ''' <summary>
        ''' Same three-array layout as the points-of-emission reply: a codigoDescripcion list plus
        ''' both error arrays.
        ''' </summary>
        Private arrayDomiciliosField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' XmlArray is listed before XmlArrayItem here, the reverse of the other members. Attribute
        ''' order has no effect on the XML: this still reads an arrayDomicilios wrapper with
        ''' codigoDescripcion children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDomicilios() As CodigoDescripcionType()
            Get
                Return Me.arrayDomiciliosField
            End Get
            Set
                ' Stores the list reference unchanged. A Nothing value is kept as Nothing and
                ' written as no element at all.
                Me.arrayDomiciliosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Service errors for the address-code query. Their item type differs from the format
        ''' errors declared below.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors keep the codigoDescripcionString item name used in every reply class in
        ''' this namespace, so one reading routine can handle them all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarTiposContingenciaReturnType
        
        ''' <summary>
        ''' This reply declares no arrayErrores member. An arrayErrores element sent by the service
        ''' would be ignored by the serializer, so only format errors reach the caller here.
        ''' </summary>
        Private arrayTiposContingenciaField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Reads an arrayTiposContingencia wrapper with codigoDescripcion children. An empty
        ''' wrapper gives a zero-length array, not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayTiposContingencia() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposContingenciaField
            End Get
            Set
                Me.arrayTiposContingenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only error channel of this reply, so a caller checks this array alone before
        ''' trusting arrayTiposContingencia.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarCategoriasEmisorReturnType
        
        ''' <summary>
        ''' Both arrays of this reply hold CodigoDescripcionStringType items named
        ''' codigoDescripcionString. They differ only in their wrapper names, arrayCategoriasEmisor
        ''' and arrayErroresFormato.
        ''' </summary>
        Private arrayCategoriasEmisorField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' If the item name were changed to codigoDescripcion, the categories would silently
        ''' deserialize as an empty list whenever the reply used the string item name.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayCategoriasEmisor() As CodigoDescripcionStringType()
            Get
                Return Me.arrayCategoriasEmisorField
            End Get
            Set
                Me.arrayCategoriasEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This reply has no arrayErrores member. Format errors are the only errors it can surface.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarCategoriasReceptorReturnType
        
        ''' <summary>
        ''' Mirrors the issuer-categories reply with its own wrapper name. Both arrays use the
        ''' string item type.
        ''' </summary>
        Private arrayCategoriasReceptorField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Reads the arrayCategoriasReceptor wrapper. Nothing means the element was absent from the
        ''' reply.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayCategoriasReceptor() As CodigoDescripcionStringType()
            Get
                Return Me.arrayCategoriasReceptorField
            End Get
            Set
                Me.arrayCategoriasReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Checked on its own for errors, since this reply class declares no arrayErrores.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarTiposEstadoReturnType
        
        ''' <summary>
        ''' Status catalog in the same two-array form as the category replies, with
        ''' codigoDescripcionString rows.
        ''' </summary>
        Private arrayTiposEstadoField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Wrapper arrayTiposEstado with codigoDescripcionString children, both unqualified.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayTiposEstado() As CodigoDescripcionStringType()
            Get
                Return Me.arrayTiposEstadoField
            End Get
            Set
                Me.arrayTiposEstadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors only. As in the other catalog replies without arrayErrores, a service
        ''' error element of that name would be dropped on read.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarTiposComprobanteReturnType
        
        ''' <summary>
        ''' Voucher types are read as codigoDescripcion items, while the format errors stay on the
        ''' string item type.
        ''' </summary>
        Private arrayTiposComprobanteField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' The item name here is codigoDescripcion, not the string variant used by the status and
        ''' category catalogs, so the two kinds of rows cannot be read with the same attributes.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayTiposComprobante() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposComprobanteField
            End Get
            Set
                Me.arrayTiposComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The attributes appear in reverse order but describe the same arrayErroresFormato wrapper
        ''' and codigoDescripcionString items as in the other classes.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarRemitoReturnType
        
        ''' <summary>
        ''' Long defaults to 0. A reply without idReq is therefore indistinguishable from one
        ''' carrying 0, except through idReqSpecified.
        ''' </summary>
        Private idReqField As Long
        
        ''' <summary>
        ''' Follows the XmlSerializer Specified convention. On read it becomes True only if the
        ''' idReq element was present, and on write idReq is emitted only while it is True. Example:
        ''' a reply with no idReq leaves idReq = 0 and idReqSpecified = False.
        ''' </summary>
        Private idReqFieldSpecified As Boolean
        
        ''' <summary>
        ''' The full remito record nested in the reply. It is Nothing when the element is missing,
        ''' for example when the reply carries only errors.
        ''' </summary>
        Private remitoField As RemitoType
        
        ''' <summary>
        ''' Raw bytes of the qr element, decoded from base64 text. Nothing when the reply has no qr.
        ''' </summary>
        Private qrField() As Byte
        
        ''' <summary>
        ''' A single event entry, not an array. It is read directly from an evento element rather
        ''' than through a wrapper.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Observations arrive in their own wrapper, separate from errors. A reply can hold a
        ''' remito and observations together.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Element name is idReq, unqualified. The value is read only when the element exists,
        ''' otherwise the field stays 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idReq() As Long
            Get
                Return Me.idReqField
            End Get
            Set
                Me.idReqField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML in both directions. It only steers whether
        ''' idReq is read or written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqSpecified() As Boolean
            Get
                Return Me.idReqFieldSpecified
            End Get
            Set
                ' Setting this to False before serializing drops idReq from the output even if
                ' idReq holds a non-zero value.
                Me.idReqFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The nested RemitoType is serialized inline as a remito element, with its own members
        ''' unqualified as declared in that class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoType
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary makes the serializer decode the element text into bytes on read
        ''' and encode them on write. For example, the bytes 1, 2, 3 appear as AQID.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property qr() As Byte()
            Get
                Return Me.qrField
            End Get
            Set
                Me.qrField = value
            End Set
        End Property
        
        ''' <summary>
        ''' evento is read as one CodigoDescripcionType element. A second evento element in the
        ''' reply would not turn this into a list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper arrayObservaciones with codigoDescripcion children. It shares the item name with
        ''' arrayErrores, and only the wrapper keeps the two apart.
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
        
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors of the remito query. They can be present while remito is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class RemitoType
        
        ''' <summary>
        ''' Remito code. It is optional in the XML, so codRemitoSpecified tells a zero read from the
        ''' reply apart from an absent element.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' Each FieldSpecified flag in this class pairs with the value field just above it. The
        ''' serializer sets it when that element is read and writes the element only while it is
        ''' True.
        ''' </summary>
        Private codRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' tipoComprobante has no Specified flag. It is always written, as 0 if never set, and
        ''' reads back as 0 when absent.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' Enum member with no Specified flag. It is always serialized, and if the element is
        ''' missing on read it keeps the enum's default value.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' Short category code. Its flag below decides whether it appears in the XML.
        ''' </summary>
        Private categoriaEmisorField As Short
        
        Private categoriaEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer point of emission. It is only meaningful when puntoEmisionSpecified is True.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private puntoEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long value with its own Specified flag. Zero and absent are distinguished only through
        ''' that flag.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike tipoMovimiento, this enum is optional. It has a Specified flag, so a missing
        ''' element can be detected.
        ''' </summary>
        Private tipoReceptorField As TipoReceptorSimpleType
        
        Private tipoReceptorFieldSpecified As Boolean
        
        Private categoriaReceptorField As Short
        
        Private categoriaReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Receiver number as a Long. When cuitReceptorSpecified is False, the value here is
        ''' whatever default or earlier assignment it holds.
        ''' </summary>
        Private cuitReceptorField As Long
        
        Private cuitReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Origin address code, optional through codDomOrigenFieldSpecified.
        ''' </summary>
        Private codDomOrigenField As Integer
        
        Private codDomOrigenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Destination address code, optional through codDomDestinoFieldSpecified.
        ''' </summary>
        Private codDomDestinoField As Integer
        
        Private codDomDestinoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference type, so it needs no Specified flag. Nothing means the viaje element is absent
        ''' on read and is omitted on write.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Goods entries, read from mercaderia items inside an arrayMercaderias wrapper.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' Status kept as a String. A Nothing value is omitted from the XML rather than written as
        ''' an empty element.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' Nested issue data. It is Nothing when the reply carries no datosEmision element.
        ''' </summary>
        Private datosEmisionField As DatosEmisionType
        
        ''' <summary>
        ''' Long with a Specified flag. A 0 read here is trusted only when
        ''' codRemRedestinadoSpecified is True.
        ''' </summary>
        Private codRemRedestinadoField As Long
        
        Private codRemRedestinadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Contingencies, read from contingencia items inside an arrayContingencias wrapper.
        ''' </summary>
        Private arrayContingenciasField() As ContingenciaType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After building a RemitoType in code, this flag must be set to True, or codRemito is left
        ''' out of the serialized XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemitoSpecified() As Boolean
            Get
                Return Me.codRemitoFieldSpecified
            End Get
            Set
                Me.codRemitoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always emitted because there is no tipoMovimientoSpecified. A value left unset is sent
        ''' as the enum default.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoMovimiento() As TipoMovimientoSimpleType
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaEmisor() As Short
            Get
                Return Me.categoriaEmisorField
            End Get
            Set
                Me.categoriaEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified pattern as codRemitoSpecified. It is ignored as XML and controls
        ''' categoriaEmisor.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaEmisorSpecified() As Boolean
            Get
                Return Me.categoriaEmisorFieldSpecified
            End Get
            Set
                Me.categoriaEmisorFieldSpecified = value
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
        
        ''' <summary>
        ''' Must be True for puntoEmision to be written. The serializer sets it on read when the
        ''' element exists.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoEmisionSpecified() As Boolean
            Get
                Return Me.puntoEmisionFieldSpecified
            End Get
            Set
                Me.puntoEmisionFieldSpecified = value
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
        Public Property cuitDepositario() As Long
            Get
                Return Me.cuitDepositarioField
            End Get
            Set
                Me.cuitDepositarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Enum written under the name tipoReceptor. The value text comes from the enum's own XML
        ''' mapping in TipoReceptorSimpleType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoReceptor() As TipoReceptorSimpleType
            Get
                Return Me.tipoReceptorField
            End Get
            Set
                Me.tipoReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guards tipoReceptor. Without it, an absent element could not be told apart from the enum
        ''' default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoReceptorSpecified() As Boolean
            Get
                Return Me.tipoReceptorFieldSpecified
            End Get
            Set
                Me.tipoReceptorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaReceptor() As Short
            Get
                Return Me.categoriaReceptorField
            End Get
            Set
                Me.categoriaReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaReceptorSpecified() As Boolean
            Get
                Return Me.categoriaReceptorFieldSpecified
            End Get
            Set
                Me.categoriaReceptorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitReceptorSpecified() As Boolean
            Get
                Return Me.cuitReceptorFieldSpecified
            End Get
            Set
                Me.cuitReceptorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read as Integer. A non-numeric element text makes deserialization fail rather than leave
        ''' the default.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set
                Me.codDomOrigenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with codDomDestinoSpecified, so both members need setting before codDomDestino is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomDestino() As Integer
            Get
                Return Me.codDomDestinoField
            End Get
            Set
                Me.codDomDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomDestinoSpecified() As Boolean
            Get
                Return Me.codDomDestinoFieldSpecified
            End Get
            Set
                Me.codDomDestinoFieldSpecified = value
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
        ''' Wrapper arrayMercaderias with mercaderia children. Nothing entries in the array are
        ''' skipped on write.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                Return Me.arrayMercaderiasField
            End Get
            Set
                Me.arrayMercaderiasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text element. No format or length is enforced by this class.
        ''' </summary>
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
        Public Property datosEmision() As DatosEmisionType
            Get
                Return Me.datosEmisionField
            End Get
            Set
                Me.datosEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read as Long with a Specified companion, like the other optional numeric codes in this
        ''' class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinado() As Long
            Get
                Return Me.codRemRedestinadoField
            End Get
            Set
                Me.codRemRedestinadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinadoSpecified() As Boolean
            Get
                Return Me.codRemRedestinadoFieldSpecified
            End Get
            Set
                Me.codRemRedestinadoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper arrayContingencias with contingencia children. A wrapper with no items yields a
        ''' zero-length array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("contingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayContingencias() As ContingenciaType()
            Get
                Return Me.arrayContingenciasField
            End Get
            Set
                Me.arrayContingenciasField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class InformarContingenciaReturnType
        
        ''' <summary>
        ''' No Specified flag here, unlike RemitoType.codRemito. A reply without codRemito leaves 0,
        ''' which cannot be told apart from a real 0.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' Outcome enum with no Specified flag. It keeps the enum default if the element is
        ''' missing, so errors should be checked alongside it.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' Single event entry of the contingency report. Nothing when absent.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Observations of the report, read from codigoDescripcion items.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Service errors, kept apart from format errors by item type and wrapper name.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors as codigoDescripcionString items. This is the same error shape found in
        ''' every reply class in this file.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Enum element named resultado. Its text must match a value defined by
        ''' ResultadoSimpleType, or deserialization fails.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray before XmlArrayItem again, with the same XML result: an arrayErrores wrapper
        ''' holding codigoDescripcion children.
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
        ''' Reads the arrayErroresFormato wrapper. Nothing means the reply had no format errors
        ''' element.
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
End Namespace
