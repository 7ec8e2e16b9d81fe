' Defines the shapes that XmlSerializer reads from and writes to the body of a SOAP service's
' replies: a health-check reply carrying three server strings, two code/description record types,
' and one reply type per lookup query. Each lookup reply follows the same three-array pattern: the
' requested catalog, business errors with Short codes, and format errors with String codes. The
' classes hold no logic. Each property only reads or writes its backing field, so all data flows
' through the serializer, which fills the fields from unqualified child elements with matching
' names. No state is shared between instances and no call order is needed, but every array and
' string can be Nothing when its element is missing.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismoTest

    ''' <summary>
    ''' Outer wrapper of the health-check reply. The XmlType namespace places the type itself in the
    ''' service's schema namespace. The Unqualified form on its member means the child element is
    ''' matched with no namespace at all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class DummyResponseType

        ''' <summary>
        ''' Stays Nothing after deserialization when the reply carries no dummyReturn element, so
        ''' code that reads the server strings must check this reference first.
        ''' </summary>
        Private dummyReturnField As DummyReturnType

        ''' <summary>
        ''' Unqualified form makes the serializer look for a child named dummyReturn with an empty
        ''' namespace. If that child arrives namespace-qualified, it is treated as an unknown
        ''' element and skipped, so the property stays Nothing instead of raising an error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dummyReturn() As DummyReturnType
            Get
                Return Me.dummyReturnField
            End Get
            Set
                Me.dummyReturnField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds three independent status strings from the health-check reply. Nothing here parses,
    ''' trims or validates them, so any text the service sends, including an empty string, reaches
    ''' the caller unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class DummyReturnType

        ''' <summary>
        ''' Each of these three string fields is filled from its own element. It stays Nothing when
        ''' that element is absent, while an element present but empty yields an empty string, so
        ''' the two cases can be told apart.
        ''' </summary>
        Private appserverField As String

        Private authserverField As String

        Private dbserverField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                ' Returns whatever the serializer stored. There is no fallback value, so callers
                ' formatting these strings must handle Nothing themselves.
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
    ''' Reply to the card-type lookup. The catalog and the business errors share
    ''' CodigoDescripcionType, so both are parsed with numeric Short codes. Format errors use the
    ''' text-code type instead, so codes that are not numbers can still be reported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposTarjetaReturnType

        ''' <summary>
        ''' XmlArray with XmlArrayItem means the XML holds a wrapper element named after this
        ''' property, containing repeated codigoDescripcion children. The serializer builds the
        ''' array from those children in document order, so index 0 is the first child in the reply.
        ''' </summary>
        Private arrayTiposTarjetaField() As CodigoDescripcionType

        ''' <summary>
        ''' Business errors of the reply. A wrapper present with no children gives an empty array,
        ''' while an absent wrapper leaves Nothing, so code that iterates must handle both a
        ''' zero-length array and Nothing.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType

        ''' <summary>
        ''' Format errors are typed with text codes. The item element name codigoDescripcionString,
        ''' rather than codigoDescripcion, tells the serializer to build CodigoDescripcionStringType
        ''' objects for these children.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposTarjeta() As CodigoDescripcionType()
            Get
                ' Returns the stored array reference itself, so a caller that changes elements of
                ' the returned array changes what later reads of this property see.
                Return Me.arrayTiposTarjetaField
            End Get
            Set
                ' Stores the caller's array reference with no copy and no checks. Nothing is
                ' accepted, and because XmlArray leaves IsNullable at its default of false, a
                ' Nothing array causes the whole wrapper element to be left out on serialization.
                Me.arrayTiposTarjetaField = value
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
    ''' Numeric-code pair used by the first group of catalogs and by the business-error arrays of
    ''' every reply type here. The code is held as a 16-bit Short.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class CodigoDescripcionType

        ''' <summary>
        ''' A missing codigo element leaves the default 0, which cannot be told apart from a real
        ''' code of 0. A value such as 40000 exceeds Short's maximum of 32767, so instead of being
        ''' truncated it makes deserialization of the entire reply throw.
        ''' </summary>
        Private codigoField As Short

        ''' <summary>
        ''' Free text with no length limit applied here. It stays Nothing when the descripcion
        ''' element is absent.
        ''' </summary>
        Private descripcionField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                ' Returns the parsed number. If the service writes a code as 007, it is read as 7
                ' here, so leading zeros are not preserved by this type.
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Text-code pair with the same two element names as CodigoDescripcionType, but codigo is kept
    ''' as a String. Leading zeros and non-digit characters therefore survive. For example, a code
    ''' sent as 007 stays 007 here, while the Short variant would turn it into 7.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class CodigoDescripcionStringType

        ''' <summary>
        ''' An absent codigo element leaves Nothing rather than a default number. An empty element
        ''' gives an empty string, so missing and blank codes remain distinguishable, unlike the
        ''' Short version.
        ''' </summary>
        Private codigoField As String

        Private descripcionField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                ' Comparisons on this value are plain string comparisons. Code written as 7 and
                ' code written as 07 are different values here.
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply to the account-type lookup. It has the same layout as the card-type reply; only the
    ''' catalog wrapper name, arrayTiposCuenta, differs. XML meant for one type read into the other
    ''' leaves the catalog array Nothing, because the wrapper names do not match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposCuentaReturnType

        ''' <summary>
        ''' The wrapper element name comes from the property name, since XmlArray sets no
        ''' ElementName. Renaming the arrayTiposCuenta property would change the element the
        ''' serializer expects and leave this array Nothing on every reply.
        ''' </summary>
        Private arrayTiposCuentaField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposCuenta() As CodigoDescripcionType()
            Get
                ' Gives back the deserialized catalog in reply order. Nothing here sorts the
                ' entries or removes duplicate codes, so a repeated codigo appears twice.
                Return Me.arrayTiposCuentaField
            End Get
            Set
                Me.arrayTiposCuentaField = value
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
    ''' Reply listing issuer–receiver relationship entries with numeric codes. Its two error arrays
    ''' are laid out exactly as in every other lookup reply here, so one error-handling routine can
    ''' read any of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarRelacionEmisorReceptorReturnType

        ''' <summary>
        ''' Catalog entries arrive as codigoDescripcion children of an arrayRelacionesEmisorReceptor
        ''' wrapper. A relationship code outside the Short range would make the whole reply fail to
        ''' deserialize, not just this entry.
        ''' </summary>
        Private arrayRelacionesEmisorReceptorField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayRelacionesEmisorReceptor() As CodigoDescripcionType()
            Get
                Return Me.arrayRelacionesEmisorReceptorField
            End Get
            Set
                Me.arrayRelacionesEmisorReceptorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' The same error array shape recurs across all reply types here. Code handling
                ' errors can accept CodigoDescripcionType() and work with any of these replies.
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
    ''' Reply for the item-code catalog. It is the fourth numeric-code catalog and is structured
    ''' like the card-type reply, differing only in the arrayCodigosItem wrapper name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarCodigosItemTurismoReturnType

        ''' <summary>
        ''' Filled from codigoDescripcion children inside arrayCodigosItem. An empty wrapper yields
        ''' a zero-length array, which callers should treat differently from a reply where the
        ''' wrapper is missing.
        ''' </summary>
        Private arrayCodigosItemField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigosItem() As CodigoDescripcionType()
            Get
                Return Me.arrayCodigosItemField
            End Get
            Set
                ' Replaces the reference outright. Assigning a new array drops the previous one,
                ' and no merge with earlier results takes place.
                Me.arrayCodigosItemField = value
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
    ''' Reply for the item-type catalog. It is numeric-coded like the others in this first group, so
    ''' each entry's codigo is limited to the Short range of −32768 to 32767.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposItemReturnType

        ''' <summary>
        ''' Items are CodigoDescripcionType because the item element name is codigoDescripcion.
        ''' Changing the element type without changing that name would make the serializer build the
        ''' wrong type.
        ''' </summary>
        Private arrayTiposItemField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposItem() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposItemField
            End Get
            Set
                Me.arrayTiposItemField = value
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
    ''' Reply for the payment-method catalog. It is the last reply type whose catalog uses numeric
    ''' codes; the reply types after it switch the catalog to text codes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarFormasPagoReturnType

        ''' <summary>
        ''' Each payment method arrives as a codigoDescripcion child of arrayFormasPago. Entries
        ''' keep the order the service sent.
        ''' </summary>
        Private arrayFormasPagoField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayFormasPago() As CodigoDescripcionType()
            Get
                Return Me.arrayFormasPagoField
            End Get
            Set
                Me.arrayFormasPagoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Business errors keep numeric codes in every reply type, including the text-coded
                ' replies that follow. Only the format-error array below carries text codes.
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
    ''' Reply for the news lookup, and the first type whose catalog uses text codes. arrayNovedades
    ''' holds CodigoDescripcionStringType items named codigoDescripcionString, while its business
    ''' errors still use numeric codes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarNovedadesReturnType

        ''' <summary>
        ''' Because codes here are strings, an entry whose code is not a number deserializes
        ''' normally. With the Short type used by the earlier catalogs, the same entry would make
        ''' the reply fail.
        ''' </summary>
        Private arrayNovedadesField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayNovedades() As CodigoDescripcionStringType()
            Get
                Return Me.arrayNovedadesField
            End Get
            Set
                Me.arrayNovedadesField = value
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
    ''' Reply for the VAT-condition catalog. It has text codes like the news reply, so codes such as
    ''' 01 keep their exact spelling when compared or stored.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarCondicionesIVAReturnType

        ''' <summary>
        ''' Each VAT condition comes from a codigoDescripcionString child inside
        ''' arrayCondicionesIVA. A missing codigo inside an entry leaves that entry's code Nothing
        ''' rather than 0.
        ''' </summary>
        Private arrayCondicionesIVAField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCondicionesIVA() As CodigoDescripcionStringType()
            Get
                Return Me.arrayCondicionesIVAField
            End Get
            Set
                Me.arrayCondicionesIVAField = value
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
    ''' Reply for the tax-type catalog. It is text-coded, so its codigo values must be compared as
    ''' strings, not converted to numbers, to keep leading zeros.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposTributoReturnType

        ''' <summary>
        ''' The wrapper name arrayTiposTributo comes from the property name. The item name
        ''' codigoDescripcionString comes from the attribute, and both must match the reply for the
        ''' array to be filled.
        ''' </summary>
        Private arrayTiposTributoField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposTributo() As CodigoDescripcionStringType()
            Get
                Return Me.arrayTiposTributoField
            End Get
            Set
                Me.arrayTiposTributoField = value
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
    ''' Reply for the additional-data-type catalog. It is text-coded and otherwise identical in
    ''' structure to the other text-coded replies here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposDatosAdicionalesReturnType

        ''' <summary>
        ''' Filled in document order from codigoDescripcionString children. A Nothing entry cannot
        ''' appear after deserialization, because each child element produces an object.
        ''' </summary>
        Private arrayTiposDatosAdicionalesField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposDatosAdicionales() As CodigoDescripcionStringType()
            Get
                Return Me.arrayTiposDatosAdicionalesField
            End Get
            Set
                Me.arrayTiposDatosAdicionalesField = value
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
    ''' Reply for the VAT-rate-type catalog. It is text-coded, so rate codes are held exactly as
    ''' sent, including any leading zeros or separators.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposIVAReturnType

        ''' <summary>
        ''' Entries come from arrayTiposIVA. A code such as 0005 stays four characters long here,
        ''' because no numeric conversion is applied.
        ''' </summary>
        Private arrayTiposIVAField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposIVA() As CodigoDescripcionStringType()
            Get
                Return Me.arrayTiposIVAField
            End Get
            Set
                Me.arrayTiposIVAField = value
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
    ''' Reply pairing country identifiers with descriptions. Codes are text, so long identifiers
    ''' well beyond the Short range of 32767 are carried without overflow.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarCuitPaisesReturnType

        ''' <summary>
        ''' Text codes matter here. An identifier of eleven digits, for example, would not fit a
        ''' Short and would break deserialization if this array used CodigoDescripcionType.
        ''' </summary>
        Private arrayCuitPaisesField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCuitPaises() As CodigoDescripcionStringType()
            Get
                Return Me.arrayCuitPaisesField
            End Get
            Set
                Me.arrayCuitPaisesField = value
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
    ''' Reply for the country catalog. It is the last text-coded reply type and shares the same
    ''' three-array layout as every lookup reply in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarPaisesReturnType

        ''' <summary>
        ''' Each country entry is a codigoDescripcionString child of arrayPaises. Its codigo stays a
        ''' string, so codes are kept exactly as the service wrote them.
        ''' </summary>
        Private arrayPaisesField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayPaises() As CodigoDescripcionStringType()
            Get
                ' Returns the stored reference unchanged. Nothing when the reply had no
                ' arrayPaises element, or an empty array when the wrapper had no children.
                Return Me.arrayPaisesField
            End Get
            Set
                Me.arrayPaisesField = value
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
                ' As in every reply type here, the setter accepts Nothing. When the object is
                ' serialized, a Nothing format-error array is written as no arrayErroresFormato
                ' element at all.
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class

End Namespace
