' Holds the response shapes that XmlSerializer fills from the web service's replies, with no logic
' of their own. Each lookup result pairs one list of code/description items with error lists.
' ConsultarRemitoReturnType wraps one RemitoType with a request id, QR bytes and an evento.
' InformarContingenciaReturnType carries codRemito, resultado and evento. Every property reads or
' writes its backing field directly, so the XML shape comes only from the attributes. Optional
' value members pair with an ignored Boolean *Specified flag, and any array the reply omits stays
' Nothing, so callers test for Nothing before iterating.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarTiposCarneReturnType
        
        ''' <summary>
        ''' Stays Nothing until a setter runs or the serializer finds an arrayTiposCarne wrapper
        ''' element in the reply. Code that reads it must allow for Nothing.
        ''' </summary>
        Private arrayTiposCarneField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Typed CodigoDescripcionType while the other two arrays here use
        ''' CodigoDescripcionStringType. The two error lists therefore use different item element
        ''' names and cannot be merged into one array without changing the XML contract.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors arrive in their own wrapper, separate from arrayErrores. A caller checking
        ''' for failure has to inspect both lists, since either one may be Nothing while the other
        ''' has entries.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' XmlArray writes a wrapper element named after the property, holding one unqualified
        ''' "codigoDescripcionString" child per item, with no namespace prefix even though the class
        ''' has one. Because IsNullable is false, a Nothing entry is skipped on write instead of
        ''' being sent as xsi:nil. For example, a 3-item array whose middle item is Nothing produces
        ''' 2 child elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposCarne() As CodigoDescripcionStringType()
            Get
                ' Returns the stored array reference itself, not a copy, so changing an element
                ' through the result changes this object as well.
                Return Me.arrayTiposCarneField
            End Get
            Set
                ' Accepts Nothing. On write, a Nothing array produces no wrapper element at all,
                ' which differs from an empty array.
                Me.arrayTiposCarneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items here are read and written as "codigoDescripcion", matching the
        ''' CodigoDescripcionType item type. If the item type changes, this name must change with
        ''' it, because child elements with any other name are ignored by the serializer and the
        ''' array comes back without them.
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
        ''' Uses the same item name as arrayTiposCarne, so only the wrapper element name keeps
        ''' format errors apart from the result list when the reply is read.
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
    Partial Public Class ConsultarPuntosEmisionReturnType
        
        ''' <summary>
        ''' The result list for this reply uses CodigoDescripcionType items, unlike the tipos-carne
        ''' list, which uses the string variant.
        ''' </summary>
        Private arrayPuntosEmisionField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Wrapper arrayPuntosEmision, with each entry read from a "codigoDescripcion" child. An
        ''' absent wrapper leaves the field Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayPuntosEmision() As CodigoDescripcionType()
            Get
                Return Me.arrayPuntosEmisionField
            End Get
            Set
                Me.arrayPuntosEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same error-list mapping as in the other return types that have arrayErrores. The item
        ''' type and item name must stay paired.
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
        ''' Format errors use "codigoDescripcionString" items here too. That mapping stays the same
        ''' in every return type in this file, so shared handling can treat them alike.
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
    Partial Public Class ConsultarCodigosDomicilioReturnType
        
        ''' <summary>
        ''' Holds the domicilio code list. It stays Nothing until a reply with an arrayDomicilios
        ''' wrapper is read.
        ''' </summary>
        Private arrayDomiciliosField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Mapped like the other CodigoDescripcionType lists: wrapper named arrayDomicilios, with
        ''' unqualified "codigoDescripcion" children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDomicilios() As CodigoDescripcionType()
            Get
                Return Me.arrayDomiciliosField
            End Get
            Set
                Me.arrayDomiciliosField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarTiposContingenciaReturnType
        
        ''' <summary>
        ''' This return type has no arrayErrores member. Only the result list and format errors can
        ''' be read back; any other child element in the reply is ignored by the serializer.
        ''' </summary>
        Private arrayTiposContingenciaField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' The wrapper is arrayTiposContingencia, with "codigoDescripcion" items. Entries that are
        ''' Nothing are left out on write because IsNullable is false.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposContingencia() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposContingenciaField
            End Get
            Set
                Me.arrayTiposContingenciaField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarCategoriasEmisorReturnType
        
        ''' <summary>
        ''' Categorías-emisor entries use the string variant of code/description, so their item
        ''' element is "codigoDescripcionString".
        ''' </summary>
        Private arrayCategoriasEmisorField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Both arrays in this class share the same item element name. They are told apart only by
        ''' the wrapper names arrayCategoriasEmisor and arrayErroresFormato.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCategoriasEmisor() As CodigoDescripcionStringType()
            Get
                Return Me.arrayCategoriasEmisorField
            End Get
            Set
                Me.arrayCategoriasEmisorField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarCategoriasReceptorReturnType
        
        ''' <summary>
        ''' Same layout as the emisor categories: a string-variant list plus format errors, with no
        ''' arrayErrores.
        ''' </summary>
        Private arrayCategoriasReceptorField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Wrapper arrayCategoriasReceptor, with "codigoDescripcionString" children. An absent
        ''' wrapper leaves Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCategoriasReceptor() As CodigoDescripcionStringType()
            Get
                Return Me.arrayCategoriasReceptorField
            End Get
            Set
                Me.arrayCategoriasReceptorField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarTiposEstadoReturnType
        
        ''' <summary>
        ''' Estado types are string-variant entries. That fits RemitoType.estado being a String
        ''' rather than a number.
        ''' </summary>
        Private arrayTiposEstadoField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Read from the arrayTiposEstado wrapper. Each child must be named
        ''' "codigoDescripcionString" to be collected.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposEstado() As CodigoDescripcionStringType()
            Get
                Return Me.arrayTiposEstadoField
            End Get
            Set
                Me.arrayTiposEstadoField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarTiposComprobanteReturnType
        
        ''' <summary>
        ''' Comprobante types use CodigoDescripcionType items, unlike estado and categoría lists,
        ''' which use the string variant.
        ''' </summary>
        Private arrayTiposComprobanteField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Wrapper arrayTiposComprobante with "codigoDescripcion" children, matching the item type
        ''' declared on the property.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposComprobante() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposComprobanteField
            End Get
            Set
                Me.arrayTiposComprobanteField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarRemitoReturnType
        
        ''' <summary>
        ''' A Long defaults to 0, so the value alone cannot show whether idReq was present in the
        ''' reply. idReqFieldSpecified carries that fact.
        ''' </summary>
        Private idReqField As Long
        
        ''' <summary>
        ''' Set to True by the serializer when an idReq element is read. When writing, idReq is
        ''' emitted only while this is True.
        ''' </summary>
        Private idReqFieldSpecified As Boolean
        
        ''' <summary>
        ''' A reference type with no Specified flag. It is Nothing when the reply has no remito
        ''' element, and on write a Nothing value emits no element.
        ''' </summary>
        Private remitoField As RemitoType
        
        ''' <summary>
        ''' Raw bytes decoded from base64 text in the reply. The field stays Nothing when no qr
        ''' element is present.
        ''' </summary>
        Private qrField() As Byte
        
        ''' <summary>
        ''' A single code/description pair rather than an array, read from one evento element whose
        ''' children follow CodigoDescripcionType's own mapping.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Observations are kept apart from errors. The reply can carry observations with no
        ''' errors, so a non-empty arrayObservaciones alone does not mean failure.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Maps to an unqualified idReq child element. Reading it also flips idReqSpecified to
        ''' True, which tells a real 0 apart from an absent element.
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
        ''' XmlIgnore keeps the flag itself out of the XML, while the serializer still uses it by
        ''' name for idReq. For example, with idReq = 5 and idReqSpecified = False, no idReq element
        ''' is written. After reading a reply containing idReq, the flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqSpecified() As Boolean
            Get
                Return Me.idReqFieldSpecified
            End Get
            Set
                Me.idReqFieldSpecified = value
            End Set
        End Property
        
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
        ''' DataType base64Binary makes the serializer encode the bytes as base64 text. For example,
        ''' 3 bytes become 4 characters and 4 bytes become 8, including padding. Changing the
        ''' property to String would keep the encoded text instead of the decoded bytes.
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
        ''' Single evento element. When the object is written, a Nothing value omits the element.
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
        ''' Wrapper arrayObservaciones with "codigoDescripcion" children, using the same item
        ''' mapping as arrayErrores. Only the wrapper name separates the two lists.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class RemitoType
        
        ''' <summary>
        ''' codRemito in this type has a Specified companion, unlike codRemito in
        ''' InformarContingenciaReturnType. Here a 0 can be left out of the XML.
        ''' </summary>
        Private codRemitoField As Long
        
        Private codRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified flag, so tipoComprobante is always written. It goes out as 0 when never
        ''' assigned, and an absent element on read also leaves 0.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' Also has no Specified flag. The enum field holds its zero value until assigned and is
        ''' always written, so assign it before serializing a RemitoType.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' Paired with categoriaEmisorFieldSpecified. The Short value is written only while that
        ''' flag is True and is read as 0 when absent.
        ''' </summary>
        Private categoriaEmisorField As Short
        
        Private categoriaEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' puntoEmision follows the same value-plus-flag pattern. With the flag False, any value
        ''' stored here is skipped on write.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private puntoEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long, so large numeric identifiers fit without overflow. It is optional through
        ''' cuitTitularMercaderiaFieldSpecified.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional like cuitTitularMercaderia. Setting the value without its flag leaves the
        ''' element out of the written XML.
        ''' </summary>
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike tipoMovimiento, this enum member is optional: it is emitted only when
        ''' tipoReceptorFieldSpecified is True.
        ''' </summary>
        Private tipoReceptorField As TipoReceptorSimpleType
        
        Private tipoReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Short category for the receptor, following the same flag rules as
        ''' categoriaEmisor.
        ''' </summary>
        Private categoriaReceptorField As Short
        
        Private categoriaReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Long, written only with cuitReceptorFieldSpecified set, and read as 0 with the
        ''' flag False when absent.
        ''' </summary>
        Private cuitReceptorField As Long
        
        Private cuitReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' codDomOrigen and codDomDestino are Integer codes, each with its own presence flag. One
        ''' can be present while the other is absent.
        ''' </summary>
        Private codDomOrigenField As Integer
        
        Private codDomOrigenFieldSpecified As Boolean
        
        Private codDomDestinoField As Integer
        
        Private codDomDestinoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A nested reference type with no Specified flag. Its presence is shown only by whether it
        ''' is Nothing.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Items are read and written as "mercaderia" children inside an arrayMercaderias wrapper.
        ''' Nothing entries are skipped on write.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' A String needs no Specified flag. Nothing means the element was absent, while an empty
        ''' string is written as an empty element.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' A nested object read from datosEmision. It is Nothing when the reply lacks that element.
        ''' </summary>
        Private datosEmisionField As DatosEmisionType
        
        ''' <summary>
        ''' Optional Long, present only when codRemRedestinadoFieldSpecified is True. A 0 value with
        ''' the flag False means no element.
        ''' </summary>
        Private codRemRedestinadoField As Long
        
        Private codRemRedestinadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each entry maps to a "contingencia" child inside an arrayContingencias wrapper.
        ''' </summary>
        Private arrayContingenciasField() As ContingenciaType
        
        ''' <summary>
        ''' An unqualified codRemito element. Reading it also sets codRemitoSpecified, so check the
        ''' flag before trusting a 0.
        ''' </summary>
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
        ''' Set this to True whenever codRemito is assigned for sending, or the value is dropped
        ''' from the XML.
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
        ''' Always serialized, so an unassigned tipoMovimiento still appears in the output with the
        ''' enum's zero value.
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
        ''' Controls whether categoriaEmisor is written. After a read it shows whether the element
        ''' was present.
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
        ''' Same role for puntoEmision. It must be set together with the value when building a
        ''' RemitoType to send.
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
        ''' Gate for tipoReceptor. While it is False, the enum is omitted whatever value it holds.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set
                Me.codDomOrigenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gate for codDomOrigen. The paired codDomDestinoSpecified is independent of it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
        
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
        ''' Wrapper arrayMercaderias, item name "mercaderia". If the item type is renamed, the name
        ''' here must still match the XML children.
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
        ''' A plain string element. The values it can hold correspond to the string-variant codes
        ''' returned in ConsultarTiposEstadoReturnType.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinado() As Long
            Get
                Return Me.codRemRedestinadoField
            End Get
            Set
                Me.codRemRedestinadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gate for codRemRedestinado. Both reading and writing depend on it in the same way as the
        ''' other flags.
        ''' </summary>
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
        ''' Wrapper arrayContingencias with "contingencia" items. An absent wrapper leaves the
        ''' property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("contingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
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
        ''' No Specified flag here, so a reply without codRemito leaves 0. Code reading this type
        ''' cannot tell absence from a real 0.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' An enum with no Specified flag. Its zero value is what remains when the reply omits
        ''' resultado.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' The evento returned for the informed contingencia, mapped like
        ''' ConsultarRemitoReturnType.evento.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Observations come back separately from errors. Either list may be Nothing independently.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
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
        
        ''' <summary>
        ''' Wrapper arrayObservaciones with "codigoDescripcion" items, the same mapping as in
        ''' ConsultarRemitoReturnType.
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
        
        ''' <summary>
        ''' Errors use CodigoDescripcionType items, while format errors below use the string
        ''' variant. Both must be checked to see whether the call failed.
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
        ''' Format errors keep the "codigoDescripcionString" item name used by every return type in
        ''' this file.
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
