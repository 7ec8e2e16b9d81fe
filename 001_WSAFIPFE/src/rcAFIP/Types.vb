' Types of the meat shipping-note (RemCarneService) proxy in rcAFIP that no other file of
' this folder holds: request, enum and answer types, and the completion event arguments and
' delegates that RemCarneService.vb and Factura's rc... methods use. Written from those callers.

Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIP
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class AuthRequestType
        
        ''' <summary>
        ''' AuthRequestType carries three values, each written as an unqualified child element
        ''' inside the RemCarneService XML namespace; tokenField holds the first of them. None of
        ''' the three has a Specified companion, so all three are written whenever the object is
        ''' serialized. Nothing in the type checks that they were filled. XmlSerializer leaves a
        ''' Nothing string out of the XML instead of sending it empty.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' signField is stored and returned unchanged. The type never trims or checks it, so the
        ''' text goes out exactly as set, with XML escaping as the only change.
        ''' </summary>
        Private signField As String
        
        ''' <summary>
        ''' cuitRepresentadaField is a Long with no Specified flag, so a request that never sets it
        ''' still sends the element with 0. A Long holds up to nineteen digits, so an eleven-digit
        ''' number such as 12345678901 fits. It keeps no leading zeros, and the value is written as
        ''' plain decimal digits.
        ''' </summary>
        Private cuitRepresentadaField As Long
        
        ''' <summary>
        ''' Unqualified form writes the element as a bare token element with no namespace prefix,
        ''' even though the enclosing type is placed in the service namespace. Changing Form here
        ''' changes the element name in the XML for this one property only.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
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
        ''' On reading, the text inside cuitRepresentada must parse as a Long. Otherwise
        ''' deserialization of the whole object fails rather than leaving 0.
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
    
    ''' <summary>
    ''' ResultadoSimpleType takes the default numbering in declaration order, so A is 0, O is 1 and
    ''' R is 2. XmlSerializer writes and reads the member names, so only the letters travel in the
    ''' XML, but any code that stores or compares the numbers relies on this order. Because A is 0,
    ''' a resultado property that was never set, or whose element was missing from an answer, reads
    ''' back as A.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Enum ResultadoSimpleType
        
        ''' <summary>
        ''' Reading matches the exact, case-sensitive name. An answer carrying any value other than
        ''' A, O or R makes XmlSerializer throw instead of falling back to a default.
        ''' </summary>
        A
        
        O
        
        R
    End Enum
    
    ''' <summary>
    ''' SiNoSimpleType numbers S as 0 and N as 1, so a field of this type that is never assigned
    ''' holds S. Code that wants N has to set it.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Enum SiNoSimpleType
        
        S
        
        N
    End Enum
    
    ''' <summary>
    ''' The setters store any other code as its number, so the members keep this order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Enum TipoMovimientoSimpleType
        
        ''' <summary>
        ''' Default numbering gives ENV 0, PLA 1, RED 2 and REP 3. For example, a stored 2 converts
        ''' back to RED and is written as the text RED.
        ''' </summary>
        ENV
        
        PLA
        
        RED
        
        REP
    End Enum
    
    ''' <summary>
    ''' The setters store any other code as its number, so EM is 0 and MI is 1.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Enum TipoReceptorSimpleType
        
        ''' <summary>
        ''' An unassigned property of this type holds EM, because EM is 0. Only the names EM and MI
        ''' can be written or read.
        ''' </summary>
        EM
        
        MI
    End Enum
    
    ''' <summary>
    ''' AutorizacionSimpleType gives A the value 0 and D the value 1. Its A is a separate member
    ''' from ResultadoSimpleType.A. A conversion between the two enums goes by number, so D (1)
    ''' converted to ResultadoSimpleType becomes O.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Enum AutorizacionSimpleType
        
        A
        
        D
    End Enum
    
    ''' <summary>
    ''' Callers also pass the state as 0, 1 or 2, in this order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Enum EstadoAutorizacionSimpleType
        
        ''' <summary>
        ''' With PE 0, AU 1 and RE 2, CType(1, EstadoAutorizacionSimpleType) gives AU. A number
        ''' outside 0 to 2 still converts without error, since .NET does not range-check enum
        ''' conversions. The result then has no name, and XmlSerializer refuses to write it.
        ''' </summary>
        PE
        
        AU
        
        RE
    End Enum
    
    ''' <summary>
    ''' Callers also pass the state as 0 to 3, in this order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Enum EstadoRecepcionSimpleType
        
        ''' <summary>
        ''' ACE is 0, ACP 1, NAC 2 and PEN 3, so a passed 3 becomes PEN. A passed 4 would give an
        ''' unnamed value that cannot be serialized.
        ''' </summary>
        ACE
        
        ACP
        
        NAC
        
        PEN
    End Enum
    
    ''' <summary>
    ''' Callers also pass the role as 0 or 1, in this order.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Enum RolAutorizadorSimpleType
        
        ''' <summary>
        ''' TIT is 0 and DEP is 1, so a role left at its default is TIT. Any other number has no
        ''' name to write.
        ''' </summary>
        TIT
        
        DEP
    End Enum
    
    ''' <summary>
    ''' One received line for registrarRecepcion: the line number and the kilos and units received,
    ''' named as the received fields of MercaderiaType. Each quantity is sent only when its
    ''' Specified flag is True.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class RecepcionMercaderiaType
        
        ''' <summary>
        ''' ordenField is an Integer with no Specified flag, so orden is always written, as 0 if it
        ''' was never set. Of the three values of a line, it is the only one that cannot be left
        ''' out.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' kilosRecField works together with kilosRecFieldSpecified. XmlSerializer writes kilosRec
        ''' only while the flag is True, and on reading sets the flag True when the element is
        ''' present. Since a Decimal defaults to 0, the flag is the only way to tell zero kilos from
        ''' kilos not reported.
        ''' </summary>
        Private kilosRecField As Decimal
        
        ''' <summary>
        ''' The flag starts False, and setting kilosRec does not change it. A line that only assigns
        ''' kilosRec = 12.5 therefore still sends no kilos.
        ''' </summary>
        Private kilosRecFieldSpecified As Boolean
        
        ''' <summary>
        ''' unidadesRec follows the same pattern with its own flag. For example, kilosRec 120.5 with
        ''' its flag True and unidadesRec 4 with its flag False sends a line carrying only orden and
        ''' kilosRec.
        ''' </summary>
        Private unidadesRecField As Decimal
        
        Private unidadesRecFieldSpecified As Boolean
        
        ''' <summary>
        ''' Any Integer is accepted, including 0 and negative numbers. The type does not check the
        ''' range of orden or look for repeated values within a list of lines.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Decimal is written through culture-invariant XML conversion, so 120.5 goes out as
        ''' 120.5 whatever the regional settings of the machine.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kilosRec() As Decimal
            Get
                Return Me.kilosRecField
            End Get
            Set
                Me.kilosRecField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag itself out of the XML. The serializer finds it only by name,
        ''' the value property's name followed by Specified. Renaming either side silently breaks
        ''' the pairing, and kilosRec would then be written every time.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kilosRecSpecified() As Boolean
            Get
                Return Me.kilosRecFieldSpecified
            End Get
            Set
                Me.kilosRecFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Decimal carries its scale into the text, so 4.00 is written as 4.00 and 4 as 4. The
        ''' type neither rounds nor normalizes quantities.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadesRec() As Decimal
            Get
                Return Me.unidadesRecField
            End Get
            Set
                Me.unidadesRecField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same pairing rule as kilosRecSpecified applies here to unidadesRec. The two flags
        ''' are independent, so either quantity can be sent alone.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unidadesRecSpecified() As Boolean
            Get
                Return Me.unidadesRecFieldSpecified
            End Get
            Set
                Me.unidadesRecFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Answer of the generar... and emitirRemito calls: the note code, the outcome, the issue data
    ''' and QR image once issued, and the observation and error lists.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class RemitoReturnType
        
        ''' <summary>
        ''' codRemitoField is a Long with no Specified flag. When an answer lacks the element it
        ''' stays 0, so a 0 here cannot be told apart from a missing code.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' The type keeps no link between resultado and the lists below. A caller checking the
        ''' outcome has to read resultado and the error arrays separately.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' datosEmisionField stays Nothing when the answer has no datosEmision element, so code
        ''' reading it must test for Nothing first.
        ''' </summary>
        Private datosEmisionField As DatosEmisionType
        
        ''' <summary>
        ''' qrField holds the decoded bytes. With DataType base64Binary the XML carries base64 text,
        ''' every 3 bytes becoming 4 characters, and XmlSerializer converts it back on read. The
        ''' getter hands out the stored array itself, so changing its elements changes this answer's
        ''' data.
        ''' </summary>
        Private qrField() As Byte
        
        ''' <summary>
        ''' eventoField is a single element, not a wrapped list like the arrays. It is Nothing when
        ''' the answer does not contain it.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Each array field maps to a wrapper element holding repeated items, here an
        ''' arrayObservaciones element containing codigoDescripcion elements. A missing wrapper
        ''' leaves the field Nothing, while a wrapper that is present but empty gives a zero-length
        ''' array. Loops over these lists have to allow for both.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Errors and observations share the item element name codigoDescripcion. Only the wrapper
        ''' name keeps them apart when reading.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' The format errors use a different item name, codigoDescripcionString, and a different
        ''' item type. They cannot go into the same array as the other two lists without converting
        ''' each entry.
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
        Public Property datosEmision() As DatosEmisionType
            Get
                Return Me.datosEmisionField
            End Get
            Set
                Me.datosEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property qr() As Byte()
            Get
                Return Me.qrField
            End Get
            Set
                Me.qrField = value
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
        ''' IsNullable false on the items means a Nothing entry in this array is never written as an
        ''' xsi:nil element.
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
    ''' Answer of autorizarRemito, shaped like InformarContingenciaReturnType.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class AutorizarRemitoReturnType
        
        ''' <summary>
        ''' AutorizarRemitoReturnType has six of the eight members of RemitoReturnType, with the
        ''' same names and XML forms, but no datosEmision and no qr. Code shared between both
        ''' answers cannot expect issue data or an image here.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' It uses the same ResultadoSimpleType as RemitoReturnType, so one comparison against A, O
        ''' or R serves both kinds of answer.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        Private eventoField As CodigoDescripcionType
        
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors are kept apart from arrayErrores. A caller collecting every error of this
        ''' answer has to read both arrays, and either one may be Nothing.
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
    ''' Answer of anularRemito, shaped like InformarContingenciaReturnType.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class AnularRemitoReturnType
        
        ''' <summary>
        ''' AnularRemitoReturnType repeats the six members of AutorizarRemitoReturnType but is a
        ''' separate class with no common base. A value of one cannot be assigned to the other, so
        ''' shared handling has to read property by property.
        ''' </summary>
        Private codRemitoField As Long
        
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' evento may be Nothing whatever resultado holds, since the type does not tie the two
        ''' together.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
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
        ''' The setter replaces the whole array and the class never appends to it. A caller merging
        ''' errors from several answers has to build its own list.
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
    
    ''' <summary>
    ''' Answer of registrarRecepcion, shaped like InformarContingenciaReturnType.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class RegistrarRecepcionReturnType
        
        ''' <summary>
        ''' RegistrarRecepcionReturnType keeps the same six XML element names. These return classes
        ''' share no base type, so renaming an element has to be repeated in each class that has it.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' An absent resultado reads back as A here too, through the enum's 0 default. A reception
        ''' answer missing that element therefore looks like an A result.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        Private eventoField As CodigoDescripcionType
        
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
        ''' Items are read into a plain array whose length equals the number of codigoDescripcion
        ''' items found. For example, two items give Length 2 and an upper bound of 1.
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
    
    ''' <summary>
    ''' Answer of modificarViaje, shaped like InformarContingenciaReturnType.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ModificarViajeReturnType
        
        ''' <summary>
        ''' ModificarViajeReturnType is the last of the four classes in this file with the
        ''' six-member layout. Like the others, its codRemito is 0 when the answer omits it.
        ''' </summary>
        Private codRemitoField As Long
        
        Private resultadoField As ResultadoSimpleType
        
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' The observation list is independent of the error lists. The type accepts observations
        ''' together with any resultado value and any error content.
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
        
        ''' <summary>
        ''' Format errors are read into codigoDescripcionString items. A wrapper with no items gives
        ''' a zero-length array, not Nothing.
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
    ''' dummyCompletedEventArgs is the first of the completion-argument classes. Each one wraps the
    ''' answer of one asynchronous service call for its matching CompletedEventHandler delegate.
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory code
    ''' keeps the class out of the visual designer. The base AsyncCompletedEventArgs supplies Error,
    ''' Cancelled and UserState from the constructor arguments.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' results keeps a reference to the array passed in, not a copy, and Result reads only its
        ''' first element.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly creates these arguments. The
        ''' exception, cancelled and userState arguments go to the base class, which exposes them as
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result gives the answer already cast to its declared type, so a handler needs no cast of
        ''' its own.
        ''' </summary>
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' RaiseExceptionIfNecessary runs before results is touched. If Error is set, it
                ' throws a TargetInvocationException wrapping that error; if the call was
                ' cancelled, it throws InvalidOperationException. A handler should check e.Error
                ' and e.Cancelled before reading Result, or catch these exceptions.
                Me.RaiseExceptionIfNecessary
                ' This line is reached only when neither a failure nor a cancellation was
                ' recorded. CType of a Nothing element gives Nothing, an element of another type
                ' throws InvalidCastException, and an empty results array throws
                ' IndexOutOfRangeException at index 0.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This class has the same structure as dummyCompletedEventArgs, for generarRemito. Its Result
    ''' is a RemitoReturnType, an answer type it shares with the emitirRemito,
    ''' generarRemitoRecNoCateg, generarRemitoRecNoCategImporte and generarRemitoImporte arguments,
    ''' five classes in all.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result goes through RaiseExceptionIfNecessary, so reading it in a handler for a failed
        ''' call throws instead of returning Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for autorizarRemito. Result casts to AutorizarRemitoReturnType,
    ''' which, unlike the generar answers, has no issue data or QR.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class autorizarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AutorizarRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AutorizarRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for anularRemito, unwrapping an AnularRemitoReturnType. The cast in
    ''' Result must name that exact class, since the six-member answer classes are not
    ''' interchangeable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class anularRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AnularRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AnularRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' emitirRemito uses the same RemitoReturnType as generarRemito, so one routine can read both
    ''' results, though each call keeps its own arguments class and delegate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class emitirRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for registrarRecepcion. Result yields the
    ''' RegistrarRecepcionReturnType, whose codRemito is 0 when absent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registrarRecepcionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RegistrarRecepcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RegistrarRecepcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for modificarViaje. Result yields a ModificarViajeReturnType, and
    ''' its error lists may be Nothing even after a successful read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class modificarViajeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ModificarViajeReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ModificarViajeReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for informarContingencia. Result casts to
    ''' InformarContingenciaReturnType, so only an object of that type at index 0 reads back without
    ''' InvalidCastException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class informarContingenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As InformarContingenciaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),InformarContingenciaReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result here is a ConsultarRemitoReturnType, the same type as for consultarRemito, so both
    ''' queries answer with one shape.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarUltimoRemitoEmitidoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarRemito, sharing ConsultarRemitoReturnType with
    ''' consultarUltimoRemitoEmitido.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarTiposComprobante. No other arguments class in this file
    ''' uses its ConsultarTiposComprobanteReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposComprobanteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposComprobanteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarTiposEstado. Reading Result after a cancelled call
    ''' raises InvalidOperationException rather than giving an empty answer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposEstadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposEstadoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposEstadoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The arguments class is named after consultarTiposCategoriaReceptor, but Result is a
    ''' ConsultarCategoriasReceptorReturnType. When changing it, search by the Result type, because
    ''' the two names differ.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposCategoriaReceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCategoriasReceptorReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCategoriasReceptorReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' consultarTiposCategoriaEmisor likewise returns a differently named type,
    ''' ConsultarCategoriasEmisorReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposCategoriaEmisorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCategoriasEmisorReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCategoriasEmisorReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarTiposContingencia. The UserState from the base class
    ''' lets a handler tell apart overlapping calls of this same query, since the Result alone does
    ''' not say which call it answers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposContingenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposContingenciaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposContingenciaReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarCodigosDomicilio. Whenever Error is set, Result throws,
    ''' so a handler gets either the error or an answer, never both.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCodigosDomicilioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigosDomicilioReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigosDomicilioReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarPuntosEmision, unwrapping a
    ''' ConsultarPuntosEmisionReturnType at index 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPuntosEmisionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarPuntosEmisionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarPuntosEmisionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarTiposCarne. Its answer type is separate from that of
    ''' consultarGruposCarne below, so the two cannot share one cast.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposCarneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposCarneReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposCarneReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarGruposCarne, unwrapping a
    ''' ConsultarGruposCarneReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarGruposCarneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarGruposCarneReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarGruposCarneReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result is the plural ConsultarRemitosReturnType, shared by the Emisor, Autorizador and
    ''' Receptor queries, three classes. It differs by one letter from the singular
    ''' ConsultarRemitoReturnType of consultarRemito. Since results(0) is an Object, a cast to the
    ''' wrong one still compiles and fails only at run time with InvalidCastException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosEmisorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarRemitosAutorizador, with the same plural answer type as
    ''' consultarRemitosEmisor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosAutorizadorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarRemitosReceptor, the third class reading
    ''' ConsultarRemitosReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosReceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarEstadosRemito, with its own
    ''' ConsultarEstadosRemitoReturnType answer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstadosRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarEstadosRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarEstadosRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' generarRemitoRecNoCateg answers with the same RemitoReturnType as generarRemito, so its QR
    ''' and issue data are read the same way.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRemitoRecNoCategCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the arguments for consultarProvincias, unwrapping a ConsultarProvinciasReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarProvinciasReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' generarRemitoRecNoCategImporte also answers with RemitoReturnType, the fourth of the five
    ''' classes that do.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRemitoRecNoCategImporteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' generarRemitoImporte is the fifth class whose Result is a RemitoReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRemitoImporteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' consultarRemitoImporte answers with ConsultarRemitoImporteReturnType, not RemitoReturnType,
    ''' even though the generar Importe calls return RemitoReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitoImporteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitoImporteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitoImporteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The answer type name here starts in lower case. Visual Basic resolves type names without
    ''' regard to case, so this spelling and a capitalized one refer to the same class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarReceptoresValidosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarReceptoresValidosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarReceptoresValidosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each delegate takes the sender and the arguments class of its call. A handler's e parameter
    ''' therefore already carries a Result of the right type, and after a failure its Error is
    ''' readable without touching Result.
    ''' </summary>
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers of this delegate and of emitirRemitoCompletedEventHandler can pass e.Result to the
    ''' same code that reads a RemitoReturnType.
    ''' </summary>
    Public Delegate Sub generarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As generarRemitoCompletedEventArgs)
    
    Public Delegate Sub autorizarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As autorizarRemitoCompletedEventArgs)
    
    Public Delegate Sub anularRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As anularRemitoCompletedEventArgs)
    
    Public Delegate Sub emitirRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As emitirRemitoCompletedEventArgs)
    
    Public Delegate Sub registrarRecepcionCompletedEventHandler(ByVal sender As Object, ByVal e As registrarRecepcionCompletedEventArgs)
    
    Public Delegate Sub modificarViajeCompletedEventHandler(ByVal sender As Object, ByVal e As modificarViajeCompletedEventArgs)
    
    Public Delegate Sub informarContingenciaCompletedEventHandler(ByVal sender As Object, ByVal e As informarContingenciaCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers for this delegate and for consultarRemitoCompletedEventHandler both receive a
    ''' ConsultarRemitoReturnType through e.Result.
    ''' </summary>
    Public Delegate Sub consultarUltimoRemitoEmitidoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUltimoRemitoEmitidoCompletedEventArgs)
    
    Public Delegate Sub consultarRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitoCompletedEventArgs)
    
    Public Delegate Sub consultarTiposComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposComprobanteCompletedEventArgs)
    
    Public Delegate Sub consultarTiposEstadoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposEstadoCompletedEventArgs)
    
    Public Delegate Sub consultarTiposCategoriaReceptorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposCategoriaReceptorCompletedEventArgs)
    
    Public Delegate Sub consultarTiposCategoriaEmisorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposCategoriaEmisorCompletedEventArgs)
    
    Public Delegate Sub consultarTiposContingenciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposContingenciaCompletedEventArgs)
    
    Public Delegate Sub consultarCodigosDomicilioCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCodigosDomicilioCompletedEventArgs)
    
    Public Delegate Sub consultarPuntosEmisionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPuntosEmisionCompletedEventArgs)
    
    Public Delegate Sub consultarTiposCarneCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposCarneCompletedEventArgs)
    
    Public Delegate Sub consultarGruposCarneCompletedEventHandler(ByVal sender As Object, ByVal e As consultarGruposCarneCompletedEventArgs)
    
    ''' <summary>
    ''' This delegate and the Autorizador and Receptor delegates that follow deliver the plural
    ''' ConsultarRemitosReturnType.
    ''' </summary>
    Public Delegate Sub consultarRemitosEmisorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosEmisorCompletedEventArgs)
    
    Public Delegate Sub consultarRemitosAutorizadorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosAutorizadorCompletedEventArgs)
    
    Public Delegate Sub consultarRemitosReceptorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitosReceptorCompletedEventArgs)
    
    Public Delegate Sub consultarEstadosRemitoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstadosRemitoCompletedEventArgs)
    
    Public Delegate Sub generarRemitoRecNoCategCompletedEventHandler(ByVal sender As Object, ByVal e As generarRemitoRecNoCategCompletedEventArgs)
    
    Public Delegate Sub consultarProvinciasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarProvinciasCompletedEventArgs)
    
    Public Delegate Sub generarRemitoRecNoCategImporteCompletedEventHandler(ByVal sender As Object, ByVal e As generarRemitoRecNoCategImporteCompletedEventArgs)
    
    Public Delegate Sub generarRemitoImporteCompletedEventHandler(ByVal sender As Object, ByVal e As generarRemitoImporteCompletedEventArgs)
    
    ''' <summary>
    ''' The arguments of this delegate carry a ConsultarRemitoImporteReturnType, unlike the generar
    ''' Importe delegates above it.
    ''' </summary>
    Public Delegate Sub consultarRemitoImporteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRemitoImporteCompletedEventArgs)
    
    ''' <summary>
    ''' This is the last delegate. Its arguments wrap the lower-case-named
    ''' consultarReceptoresValidosReturnType.
    ''' </summary>
    Public Delegate Sub consultarReceptoresValidosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarReceptoresValidosCompletedEventArgs)
    
End Namespace
