Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismo
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DummyResponseType
        
        ''' <summary>
        ''' Reply of the service's connectivity check. It carries only the status of the
        ''' application, authentication and database servers, with no lists or errors.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        ''' <summary>
        ''' Unqualified means the dummyReturn element carries no namespace; only the enclosing type
        ''' belongs to the CTService namespace. Switching Form to Qualified makes the serializer
        ''' skip the element and leave the property Nothing, with no error raised.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dummyReturn() As DummyReturnType
            Get
                ' The getter returns the stored DummyReturnType instance itself, so setting
                ' appserver or another status on the returned object changes this reply as well.
                Return Me.dummyReturnField
            End Get
            Set
                ' Nothing is accepted here. Serializing with dummyReturn set to Nothing leaves the
                ' element out of the XML rather than writing an empty one.
                Me.dummyReturnField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class DummyReturnType
        
        ''' <summary>
        ''' Each status arrives as free text. A missing element leaves Nothing, so compare with a
        ''' null-tolerant check. The field names matter for binary serialization of this
        ''' Serializable type, so renaming them breaks reading data stored earlier.
        ''' </summary>
        Private appserverField As String
        
        ''' <summary>
        ''' The serializer reads and writes through the public property below, never through this
        ''' private field, because the XML serializer only sees public members.
        ''' </summary>
        Private authserverField As String
        
        ''' <summary>
        ''' The three statuses are independent. Nothing here requires all of them to be present, so
        ''' one can be Nothing while the other two hold text.
        ''' </summary>
        Private dbserverField As String
        
        ''' <summary>
        ''' When serializing, elements are written in declaration order: appserver, then authserver,
        ''' then dbserver. Moving these properties changes the order of the XML this type emits.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                ' A status sent as an empty element comes back as an empty string, while a missing
                ' element gives Nothing, so the two cases can be told apart here.
                Return Me.appserverField
            End Get
            Set
                ' No validation or trimming happens in this class, so any text, including an empty
                ' string, is stored as given and written back out unchanged.
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                ' authserver is read on its own. A reply holding only this element fills it and
                ' leaves appserver and dbserver Nothing.
                Return Me.authserverField
            End Get
            Set
                ' Setting Nothing drops authserver from any XML produced from this object, while
                ' setting an empty string writes an empty authserver element.
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                ' The dbserver text is returned exactly as stored. Nothing in this class
                ' interprets it, so any decision based on the database status must compare the
                ' text elsewhere.
                Return Me.dbserverField
            End Get
            Set
                ' Like the other two setters, this one stores the reference and raises no change
                ' notification, so nothing else is told when a status is replaced.
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarTiposTarjetaReturnType
        
        ''' <summary>
        ''' Reply to the card-type query: the card list, plus business errors and format errors. Any
        ''' of the three may be Nothing. A reply may carry errors and no list, so check the error
        ''' arrays before trusting an empty list. Helpers belong in a separate partial file, because
        ''' regenerating the web reference rewrites this one.
        ''' </summary>
        Private arrayTiposTarjetaField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Business errors share the Short-coded item type with the card list, so a
        ''' codigoDescripcion element in either wrapper is read by the same rules.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors get their own string-coded type, so their codes keep whatever text the
        ''' reply sends and are never range-checked as numbers.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' XmlArray reads a wrapper element named arrayTiposTarjeta that holds codigoDescripcion
        ''' items. If the wrapper is absent the property stays Nothing, while an empty wrapper gives
        ''' a zero-length array. Test for Nothing before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposTarjeta() As CodigoDescripcionType()
            Get
                ' The getter returns the stored array reference, so a caller that sorts or
                ' overwrites entries in it changes what this reply holds.
                Return Me.arrayTiposTarjetaField
            End Get
            Set
                ' The setter stores the caller's array itself, not a copy. Later changes to that
                ' array show through this property and in anything serialized from it.
                Me.arrayTiposTarjetaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Business errors always use the Short-coded type, even in replies whose main list uses
        ''' string codes. A non-numeric error code therefore fails the whole reply, not just this
        ''' list.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' This is Nothing when the reply had no arrayErrores wrapper. Reading Length
                ' without first testing for Nothing throws NullReferenceException.
                Return Me.arrayErroresField
            End Get
            Set
                ' IsNullable is false on the item attribute, so Nothing entries are not written
                ' when serializing. An array of three with one Nothing slot produces two
                ' codigoDescripcion elements.
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors use string codes and the item name codigoDescripcionString. If the item
        ''' name no longer matches the reply, the items are skipped without error and the list comes
        ''' back Nothing or empty.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                ' These codes are String while arrayErrores codes are Short, so the two error
                ' lists cannot be compared or merged without an explicit conversion.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                ' Assigning a zero-length array writes an empty arrayErroresFormato wrapper, while
                ' assigning Nothing leaves the wrapper out of the serialized XML.
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class CodigoDescripcionType
        
        ''' <summary>
        ''' Short limits codigo to -32768..32767. A reply whose code is outside that range, or is
        ''' not an integer, makes deserialization of the whole reply throw, so no object is
        ''' returned. A missing codigo element leaves 0, so a zero here cannot tell "code 0" apart
        ''' from "no code sent".
        ''' </summary>
        Private codigoField As Short
        
        ''' <summary>
        ''' A missing descripcion element leaves Nothing rather than an empty string.
        ''' </summary>
        Private descripcionField As String
        
        ''' <summary>
        ''' codigo is a value type, so it is written on every serialization, even if never assigned.
        ''' An unset entry goes out as codigo 0 instead of being omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                ' Comparing with a string-coded list needs a conversion. Short.Parse("05") and
                ' Short.Parse("5") both give 5, even though the two strings differ.
                Return Me.codigoField
            End Get
            Set
                ' The setter accepts every Short value, negative ones included. Converting a
                ' larger number first, as in CShort(40000), throws OverflowException before the
                ' setter is reached.
                Me.codigoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' descripcion is a reference type, so unlike codigo it is left out when serializing while
        ''' it is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                ' An empty descripcion element reads back as an empty string, which is not the
                ' same as the Nothing left by a missing element.
                Return Me.descripcionField
            End Get
            Set
                ' No length or content limit is applied, so the text is written back exactly as
                ' stored.
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class CodigoDescripcionStringType
        
        ''' <summary>
        ''' codigo is kept as text, so a value such as "05" keeps its leading zero and is not equal
        ''' to "5". Parse it only where the codes of that list are known to be numeric.
        ''' </summary>
        Private codigoField As String
        
        ''' <summary>
        ''' A missing descripcion element leaves Nothing rather than an empty string.
        ''' </summary>
        Private descripcionField As String
        
        ''' <summary>
        ''' Both members here are strings. An entry with neither set therefore serializes with no
        ''' child elements, unlike the Short-coded type, which always writes codigo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                ' This returns Nothing for a missing codigo. Short.Parse on Nothing throws
                ' ArgumentNullException, so test the value before converting it.
                Return Me.codigoField
            End Get
            Set
                ' Any text is accepted, including values that are not numbers, because no parsing
                ' happens in this class.
                Me.codigoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Element naming matches the Short-coded type, so an entry holds codigo and descripcion in
        ''' both types. Only the surrounding item name tells the serializer which type to build.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                ' A missing descripcion gives Nothing and an empty one gives an empty string, so
                ' String.IsNullOrEmpty treats both as absent if that distinction does not matter.
                Return Me.descripcionField
            End Get
            Set
                ' The setter stores the reference only. Strings are immutable, so the stored
                ' description cannot change afterwards without another assignment.
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarTiposCuentaReturnType
        
        ''' <summary>
        ''' Reply to the account-type query. The list uses Short codes, with the same Nothing and
        ''' empty-array rules as the card-type reply.
        ''' </summary>
        Private arrayTiposCuentaField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Every Consultar reply type in this namespace uses this same business-error layout: a
        ''' wrapper of codigoDescripcion items with Short codes.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' The XmlArray wrapper takes its element name from the property, here arrayTiposCuenta.
        ''' Renaming the property without giving ElementName in the attribute changes the element
        ''' the serializer looks for.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposCuenta() As CodigoDescripcionType()
            Get
                ' Entries keep the order they had in the reply, because the serializer fills the
                ' array in document order. Nothing here sorts them by codigo.
                Return Me.arrayTiposCuentaField
            End Get
            Set
                ' The setter stores the array without checking its entries, so an array holding
                ' Nothing slots is accepted and those slots are skipped on serialization.
                Me.arrayTiposCuentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Errors may arrive while arrayTiposCuenta is also filled. Reading only the list
                ' would miss errors that the service reported alongside data.
                Return Me.arrayErroresField
            End Get
            Set
                ' Replacing this array does not touch arrayTiposCuenta or arrayErroresFormato.
                ' Each of the three lists is stored in its own field.
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                ' Format-error codes are text. Compare them with String.Equals, not numerically,
                ' because a code such as "A1" cannot be parsed.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                ' Nothing is accepted and simply leaves the wrapper out of any XML written from
                ' this object.
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarRelacionEmisorReceptorReturnType
        
        ''' <summary>
        ''' Reply to the issuer-receiver relation query. The list uses Short codes. A missing
        ''' wrapper gives Nothing, an empty one a zero-length array.
        ''' </summary>
        Private arrayRelacionesEmisorReceptorField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Errors are held apart from arrayRelacionesEmisorReceptor, so a reply may fill both
        ''' lists, and the presence of one says nothing about the other.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayRelacionesEmisorReceptor() As CodigoDescripcionType()
            Get
                ' Nothing here indexes entries by codigo, so finding a relation needs a loop or a
                ' LINQ query over this array. Duplicate codes, if sent, stay as separate entries.
                Return Me.arrayRelacionesEmisorReceptorField
            End Get
            Set
                ' A zero-length array writes an empty arrayRelacionesEmisorReceptor wrapper, while
                ' Nothing leaves the wrapper out of serialized XML.
                Me.arrayRelacionesEmisorReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' The returned array is the stored one, so clearing an element through it also
                ' removes that error from this reply.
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
                ' An empty wrapper yields Length 0, which For Each handles without error. Only a
                ' Nothing value needs a guard before looping.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarCodigosItemTurismoReturnType
        
        ''' <summary>
        ''' Reply to the tourism item-code query. The list uses Short codes, so any code outside the
        ''' Short range fails the whole reply.
        ''' </summary>
        Private arrayCodigosItemField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Short-coded errors make a malformed error code fail the whole reply, the same way a
        ''' malformed item code does.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigosItem() As CodigoDescripcionType()
            Get
                ' A For Each over Nothing throws NullReferenceException, so guard with IsNot
                ' Nothing first. A zero-length array loops zero times.
                Return Me.arrayCodigosItemField
            End Get
            Set
                ' Any CodigoDescripcionType array fits here, including one built by hand for
                ' tests. Its codigo values must already lie within the Short range.
                Me.arrayCodigosItemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Business errors are read the same way as in the other replies: one
                ' CodigoDescripcionType per codigoDescripcion element inside the wrapper.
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
                ' Check this list together with arrayErrores. A reply may report only format
                ' errors and leave both arrayCodigosItem and arrayErrores Nothing.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarTiposItemReturnType
        
        ''' <summary>
        ''' Reply to the item-type query. The list uses Short codes, with the same null and empty
        ''' rules as the other replies.
        ''' </summary>
        Private arrayTiposItemField() As CodigoDescripcionType
        
        ''' <summary>
        ''' This field is independent of arrayTiposItemField, so a reply with errors still fills
        ''' whatever list items it carried.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposItem() As CodigoDescripcionType()
            Get
                ' The same CodigoDescripcionType is used here and in arrayErrores. To tell an item
                ' from an error, note which property returned it, because the entries themselves
                ' carry no marker.
                Return Me.arrayTiposItemField
            End Get
            Set
                ' When this object is serialized, the items are written inside an arrayTiposItem
                ' wrapper in the same order as the array.
                Me.arrayTiposItemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Errors keep their reply order, so the first entry is the first error the reply
                ' listed.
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
                ' The string-coded format errors use the codigoDescripcionString item name. An
                ' item written under the other name would not be read into this array.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarFormasPagoReturnType
        
        ''' <summary>
        ''' Reply to the payment-form query. The list uses Short codes, with the same null and empty
        ''' rules as the other replies.
        ''' </summary>
        Private arrayFormasPagoField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Business errors are held as Short codes, so a code such as 1001 fits, while 40000 would
        ''' exceed Short and fail deserialization of the reply.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayFormasPago() As CodigoDescripcionType()
            Get
                ' This returns the payment forms in reply order. Converting it to a Dictionary
                ' keyed by codigo makes Add throw ArgumentException if two entries share a code.
                Return Me.arrayFormasPagoField
            End Get
            Set
                ' The array is stored by reference, so keeping the caller's array and later
                ' changing it also changes this reply.
                Me.arrayFormasPagoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Test for Nothing before reading Length. A missing wrapper leaves this property
                ' Nothing even when the payment-form list is present.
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
                ' Format errors here have the same shape as in every other reply, so one helper
                ' taking CodigoDescripcionStringType() can handle them all.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarNovedadesReturnType
        
        ''' <summary>
        ''' Reply to the news query. Unlike the lists above, the news entries use string codes and
        ''' the item name codigoDescripcionString, while business errors still use Short codes.
        ''' </summary>
        Private arrayNovedadesField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Business errors keep the Short-coded codigoDescripcion item while the main list here is
        ''' string-coded, so a loop written for arrayNovedades cannot be reused for arrayErrores
        ''' without changing the element type.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors and news entries share the string-coded type and item name but sit in
        ''' different wrappers, so the wrapper alone keeps them apart.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' The item name here is codigoDescripcionString, not codigoDescripcion. Copying the
        ''' attribute from a Short-coded list would make every entry be skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayNovedades() As CodigoDescripcionStringType()
            Get
                ' Converting a news code with Short.Parse works only for numeric text. For
                ' example, "12" gives 12, while "A1" throws FormatException.
                Return Me.arrayNovedadesField
            End Get
            Set
                ' Setting Nothing drops the arrayNovedades wrapper from serialized output, and a
                ' zero-length array writes it empty.
                Me.arrayNovedadesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Errors here are Short-coded, so their codigo can be compared numerically, unlike
                ' the text codes in arrayNovedades.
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
                ' The getter returns the stored array, so callers that want to keep a snapshot
                ' should copy it before another part of the program changes it.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarCondicionesIVAReturnType
        
        ''' <summary>
        ''' Reply to the VAT-condition query. Conditions use string codes, so leading zeros are kept
        ''' and codes are compared as text.
        ''' </summary>
        Private arrayCondicionesIVAField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Business errors keep Short codes even though the conditions themselves are text-coded,
        ''' so the two need different comparison code.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCondicionesIVA() As CodigoDescripcionStringType()
            Get
                ' "1" and "01" are different keys here. A Dictionary built from this array treats
                ' them separately, and two entries with identical codes make Dictionary.Add throw
                ' ArgumentException.
                Return Me.arrayCondicionesIVAField
            End Get
            Set
                ' No entry checks are made, so an array containing entries whose codigo is Nothing
                ' is stored and later serialized without codigo elements.
                Me.arrayCondicionesIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' This returns Nothing when no error wrapper was sent. It does not return an empty
                ' array in that case.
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
                ' Format-error codes are plain text and are never parsed here, so any value the
                ' reply sends is kept.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarTiposTributoReturnType
        
        ''' <summary>
        ''' Reply to the tax-type query. Tax types use string codes, while business errors use Short
        ''' codes.
        ''' </summary>
        Private arrayTiposTributoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Errors are stored as Short codes, unlike the string-coded tax types, so the two lists
        ''' cannot share a single lookup keyed by one code type.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposTributo() As CodigoDescripcionStringType()
            Get
                ' Tax-type codes stay as text. Trimming or parsing them is left to callers, and
                ' nothing here changes their case or spacing.
                Return Me.arrayTiposTributoField
            End Get
            Set
                ' The caller's array is stored as given, so modifying it afterwards also changes
                ' what this reply serializes.
                Me.arrayTiposTributoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Entries read in the order of the reply. Nothing here removes duplicates or sorts
                ' them.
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
                ' A Nothing result means no format-error wrapper was present. A zero-length array
                ' means the wrapper was sent with no items.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarTiposDatosAdicionalesReturnType
        
        ''' <summary>
        ''' Reply to the additional-data-type query. The entries use string codes, and a missing
        ''' wrapper leaves Nothing.
        ''' </summary>
        Private arrayTiposDatosAdicionalesField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' The same Short-coded business-error list as the other replies, independent of the
        ''' additional-data entries.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposDatosAdicionales() As CodigoDescripcionStringType()
            Get
                ' Entries come back as CodigoDescripcionStringType. A missing codigo inside an
                ' entry gives Nothing for that entry only, while the rest of the list still loads.
                Return Me.arrayTiposDatosAdicionalesField
            End Get
            Set
                ' Nothing and a zero-length array serialize differently: Nothing omits the
                ' wrapper, while an empty array writes it with no items.
                Me.arrayTiposDatosAdicionalesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' The getter returns the stored reference. Reading it repeatedly returns the same
                ' array each time unless the setter is called in between.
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
                ' Format errors use the string-coded item name, so copying the codigoDescripcion
                ' attribute here would leave this list unread.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarTiposIVAReturnType
        
        ''' <summary>
        ''' Reply to the VAT-rate query. Rates arrive as string codes with a text description;
        ''' nothing here turns them into numbers.
        ''' </summary>
        Private arrayTiposIVAField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Business errors here follow the same Short-coded rules as the other replies, so an error
        ''' code outside the Short range fails the whole reply.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposIVA() As CodigoDescripcionStringType()
            Get
                ' If a caller converts these codes to numbers, Decimal.Parse without a culture
                ' argument follows the current culture, so the same text can parse differently on
                ' machines with different regional settings.
                Return Me.arrayTiposIVAField
            End Get
            Set
                ' Any string-coded array is accepted. Nothing checks that the codes are unique or
                ' numeric.
                Me.arrayTiposIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Test this list for Nothing and for Length above zero before treating
                ' arrayTiposIVA as complete.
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
                ' Format errors come back in reply order as text codes with descriptions.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarCuitPaisesReturnType
        
        ''' <summary>
        ''' Reply to the country CUIT query. Each entry pairs a string code with a description; this
        ''' list is kept apart from arrayPaises and is not merged with it here.
        ''' </summary>
        Private arrayCuitPaisesField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' These errors are Short-coded, while the entries in arrayCuitPaises are text, so they
        ''' need separate handling.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCuitPaises() As CodigoDescripcionStringType()
            Get
                ' This is Nothing when the wrapper is missing. Wrapping it as If(arrayCuitPaises,
                ' Array.Empty(Of CodigoDescripcionStringType)()) lets callers loop without a
                ' separate check.
                Return Me.arrayCuitPaisesField
            End Get
            Set
                ' The setter stores the reference, so the same array object can end up shared
                ' between two reply instances if it is assigned to both.
                Me.arrayCuitPaisesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Errors are read independently of the country list. Both may be present in one
                ' reply.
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
                ' The item name codigoDescripcionString must match the reply, or this list stays
                ' Nothing or empty while the rest still loads.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarPaisesReturnType
        
        ''' <summary>
        ''' Reply to the country query. Countries use string codes, and an empty wrapper gives a
        ''' zero-length array rather than Nothing.
        ''' </summary>
        Private arrayPaisesField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Business errors here use Short codes, unlike the text-coded country list in the same
        ''' reply.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayPaises() As CodigoDescripcionStringType()
            Get
                ' Array.Find on this list returns Nothing both when no entry matches and when the
                ' matching slot itself is Nothing.
                Return Me.arrayPaisesField
            End Get
            Set
                ' Assigning the array keeps the caller's reference, and serialization writes the
                ' entries in their current array order.
                Me.arrayPaisesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' A reply with errors may still carry countries, so check this array and
                ' arrayPaises separately.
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
                ' Format-error entries keep their text codes and descriptions exactly as read.
                ' Nothing here turns them into messages or exceptions.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
End Namespace
