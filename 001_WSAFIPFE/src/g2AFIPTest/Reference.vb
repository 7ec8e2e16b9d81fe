' Holds the data classes that XmlSerializer maps to and from XML messages: request objects the
' caller fills in, and return objects the serializer fills from replies. Every request type holds
' an authType (token, sign, cuitRepresentado). All of them except
' ctgsPendientesResolucionRequestType also hold an operation payload class.
' modificarRemitenteComercialReturnType, CTGsPendientesResolucionReturnType and
' consultarCTGExcelReturnType each pair their payload with an arrayErrores string list, so a
' caller must inspect both after a call. Every accessor only reads or writes its own backing field
' with no checks. The wire shape comes entirely from the serialization attributes.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIPTest
    
    ''' <summary>
    ''' dummyResponseType only wraps one dummyReturnType under a response element. Every class below
    ''' carries this same XmlType namespace, which XmlSerializer uses as the type's identity. The
    ''' Unqualified form on each member writes child elements without that namespace, so changing
    ''' either setting alters the XML the classes produce and accept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class dummyResponseType
        
        ''' <summary>
        ''' Stays Nothing until it is assigned or until deserialization meets a response element.
        ''' XmlSerializer writes no response element while it is Nothing, so a reader must test it
        ''' before use.
        ''' </summary>
        Private responseField As dummyReturnType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property response() As dummyReturnType
            Get
                ' Hands back the stored reference itself, so changes made through the returned
                ' dummyReturnType show up in this wrapper as well.
                Return Me.responseField
            End Get
            Set
                ' Replaces the reference only. The old dummyReturnType object is left untouched
                ' and may still be held elsewhere.
                Me.responseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class dummyReturnType
        
        ''' <summary>
        ''' appserver, authserver and dbserver are three independent strings. Each is Nothing when
        ''' its element is missing from the reply, and is otherwise kept exactly as the XML text
        ''' arrived, with no parsing.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                ' None of these properties carries an ElementName, so the XML element name is the
                ' property name itself. Renaming a property here changes the element name the
                ' serializer reads and writes.
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosModificarRemitenteComercialResponseType
        
        ''' <summary>
        ''' Long is a value type with no Specified companion, so the serializer always writes this
        ''' element. It sends 0 when never set, and it cannot tell a missing element from a real 0
        ''' when reading.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' ctg follows the same rule as cartaPorte: it is always present in output, and it defaults
        ''' to 0 when absent on input.
        ''' </summary>
        Private ctgField As Long
        
        ''' <summary>
        ''' This is the only member in the file with a Specified companion. The serializer writes it
        ''' only while cuitRemitenteComercialAnteriorSpecified is True.
        ''' </summary>
        Private cuitRemitenteComercialAnteriorField As Long
        
        ''' <summary>
        ''' Boolean flag in XmlSerializer's Specified pattern. On reading, the serializer sets it
        ''' True when the cuitRemitenteComercialAnterior element is present. If the element is
        ''' absent, the flag stays False and the Long stays 0.
        ''' </summary>
        Private cuitRemitenteComercialAnteriorFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string that is Nothing is left out of the output. A string that is empty is written as
        ''' an empty element, so these two cases differ on the wire.
        ''' </summary>
        Private nombreRemitenteComercialAnteriorField As String
        
        ''' <summary>
        ''' Unlike the Anterior value, this Long has no Specified flag, so it is always written,
        ''' even when it is 0.
        ''' </summary>
        Private cuitRemitenteComercialNuevoField As Long
        
        Private nombreRemitenteComercialNuevoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRemitenteComercialAnterior() As Long
            Get
                ' If a reply omits the element, this returns 0. Check
                ' cuitRemitenteComercialAnteriorSpecified first to learn whether 0 was actually
                ' sent.
                Return Me.cuitRemitenteComercialAnteriorField
            End Get
            Set
                ' Assigning a value here does not raise the Specified flag. For example, setting
                ' this to 5 while the flag is still False serializes with no
                ' cuitRemitenteComercialAnterior element, so callers must set both.
                Me.cuitRemitenteComercialAnteriorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitRemitenteComercialAnteriorSpecified() As Boolean
            Get
                ' The XmlIgnore attribute keeps this flag out of the XML itself. It only steers
                ' whether the paired Long is written or was read.
                Return Me.cuitRemitenteComercialAnteriorFieldSpecified
            End Get
            Set
                ' Setting True with the Long still at 0 makes the serializer emit the element with
                ' value 0.
                Me.cuitRemitenteComercialAnteriorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreRemitenteComercialAnterior() As String
            Get
                Return Me.nombreRemitenteComercialAnteriorField
            End Get
            Set
                Me.nombreRemitenteComercialAnteriorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRemitenteComercialNuevo() As Long
            Get
                ' Read back exactly as deserialized. 0 here may mean either a sent 0 or a missing
                ' element, since no flag exists.
                Return Me.cuitRemitenteComercialNuevoField
            End Get
            Set
                Me.cuitRemitenteComercialNuevoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreRemitenteComercialNuevo() As String
            Get
                Return Me.nombreRemitenteComercialNuevoField
            End Get
            Set
                Me.nombreRemitenteComercialNuevoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class modificarRemitenteComercialReturnType
        
        ''' <summary>
        ''' Both members are filled independently from whatever elements the reply contains. Either
        ''' one may therefore be Nothing, and a caller must check each before use.
        ''' </summary>
        Private datosResponseField As datosModificarRemitenteComercialResponseType
        
        ''' <summary>
        ''' Shaped by XmlArray and XmlArrayItem: the XML is an arrayErrores wrapper holding one
        ''' error element per string. IsNullable false means Nothing entries are skipped rather than
        ''' written as nil.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosResponse() As datosModificarRemitenteComercialResponseType
            Get
                ' Returns Nothing when the reply had no datosResponse element, so dereference only
                ' after a check.
                Return Me.datosResponseField
            End Get
            Set
                Me.datosResponseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                ' Returns the array itself, not a copy. It is Nothing when no arrayErrores wrapper
                ' arrived, so test for Nothing before reading Length.
                Return Me.arrayErroresField
            End Get
            Set
                ' A Nothing array makes the serializer leave out the whole arrayErrores wrapper.
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosModificarRemitenteComercialType
        
        ''' <summary>
        ''' This payload is sent inside modificarRemitenteComercialRequestType. Its three Long
        ''' members have no Specified flags, so all three are always written, as 0 if the caller
        ''' forgets to set them.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Always serialized. Nothing here rejects 0 or a negative Long, so any value goes out as
        ''' given.
        ''' </summary>
        Private cuitRemitenteComercialOIntermediarioField As Long
        
        ''' <summary>
        ''' The two string members are free text to the serializer. Any value, including one the
        ''' receiving side does not accept, is written unchanged, and Nothing omits the element.
        ''' </summary>
        Private remitenteComercialOIntermediarioComoCanjeadorField As String
        
        ''' <summary>
        ''' Same behaviour as the string above: no content check happens here, and Nothing leaves
        ''' the element out.
        ''' </summary>
        Private correspondeRemitenteComercialOIntermediarioProductorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                ' The getter just returns the stored Long. The default is 0 until a caller assigns
                ' one.
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRemitenteComercialOIntermediario() As Long
            Get
                Return Me.cuitRemitenteComercialOIntermediarioField
            End Get
            Set
                Me.cuitRemitenteComercialOIntermediarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitenteComercialOIntermediarioComoCanjeador() As String
            Get
                Return Me.remitenteComercialOIntermediarioComoCanjeadorField
            End Get
            Set
                Me.remitenteComercialOIntermediarioComoCanjeadorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property correspondeRemitenteComercialOIntermediarioProductor() As String
            Get
                Return Me.correspondeRemitenteComercialOIntermediarioProductorField
            End Get
            Set
                Me.correspondeRemitenteComercialOIntermediarioProductorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class modificarRemitenteComercialRequestType
        
        ''' <summary>
        ''' Every request type in this file holds one of these. Leaving it Nothing sends the request
        ''' with no auth element at all.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Nothing leaves the payload element out, and the request then carries only auth.
        ''' </summary>
        Private datosModificarRemitenteComercialField As datosModificarRemitenteComercialType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                ' Returns the shared reference. One authType instance can be assigned to several
                ' requests, and later edits to it affect all of them.
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosModificarRemitenteComercial() As datosModificarRemitenteComercialType
            Get
                ' Returns the stored payload reference. Edits made through it change what this
                ' request will serialize.
                Return Me.datosModificarRemitenteComercialField
            End Get
            Set
                Me.datosModificarRemitenteComercialField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class authType
        
        ''' <summary>
        ''' token and sign are copied into the XML verbatim. This class neither checks nor trims
        ''' them, and either one is omitted when it is Nothing.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' A Long with no Specified flag, so it is always written and appears as 0 when the caller
        ''' never sets it.
        ''' </summary>
        Private cuitRepresentadoField As Long
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                ' Returns the token string as stored. An empty string is still written as an
                ' element.
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRepresentado() As Long
            Get
                Return Me.cuitRepresentadoField
            End Get
            Set
                ' Any Long is accepted. Range or format checks, if any, are left to the receiving
                ' side.
                Me.cuitRepresentadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGConfirmadosAResolverType
        
        ''' <summary>
        ''' Element type of the arrayCTGsConfirmadosAResolver list in
        ''' CTGsPendientesResolucionReturnType. Each instance is one entry read from the reply.
        ''' </summary>
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' This date is kept as a String, not a DateTime, so the serializer never parses it.
        ''' Callers converting it must handle its format and any Nothing value themselves.
        ''' </summary>
        Private fechaConfirmacionArriboField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                ' Returns 0 if the entry arrived without a ctg element, since Long cannot be
                ' Nothing.
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaConfirmacionArribo() As String
            Get
                Return Me.fechaConfirmacionArriboField
            End Get
            Set
                Me.fechaConfirmacionArriboField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGOtorgadosAResolverType
        
        ''' <summary>
        ''' Element type of the arrayCTGsOtorgadosAResolver list. It shares the ctg and cartaPorte
        ''' Long members with the other two list item types.
        ''' </summary>
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Stored as raw text, the same as the other date-named strings in this file. No conversion
        ''' or validation takes place here.
        ''' </summary>
        Private fechaEmisionField As String
        
        ''' <summary>
        ''' A free-text string. It is Nothing when the entry lacks a destino element.
        ''' </summary>
        Private destinoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmision() As String
            Get
                ' Returns the date text exactly as received. An empty element yields an empty
                ' string, while a missing one yields Nothing.
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property destino() As String
            Get
                Return Me.destinoField
            End Get
            Set
                Me.destinoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGRechazadosAResolverType
        
        ''' <summary>
        ''' Element type of the arrayCTGsRechazadosAResolver list, and the widest of the three item
        ''' types, with six members.
        ''' </summary>
        Private ctgField As Long
        
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Kept as text rather than a DateTime, so a malformed date arrives intact instead of
        ''' failing deserialization.
        ''' </summary>
        Private fechaRechazoField As String
        
        Private destinoField As String
        
        ''' <summary>
        ''' destinatario and destino are separate strings. Either one may be Nothing independently
        ''' of the other.
        ''' </summary>
        Private destinatarioField As String
        
        ''' <summary>
        ''' May hold any length of text. It is Nothing when the element is absent.
        ''' </summary>
        Private observacionesField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaRechazo() As String
            Get
                Return Me.fechaRechazoField
            End Get
            Set
                Me.fechaRechazoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property destino() As String
            Get
                Return Me.destinoField
            End Get
            Set
                Me.destinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property destinatario() As String
            Get
                Return Me.destinatarioField
            End Get
            Set
                Me.destinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class CTGsPendientesResolucionReturnType
        
        ''' <summary>
        ''' Each of the four arrays is Nothing when its wrapper element is missing from the reply.
        ''' The arrays are filled independently, so one reply can carry items in several lists along
        ''' with errors.
        ''' </summary>
        Private arrayCTGsRechazadosAResolverField() As CTGRechazadosAResolverType
        
        ''' <summary>
        ''' Read from an arrayCTGsOtorgadosAResolver wrapper whose children are
        ''' CTGOtorgadosAResolver elements, as named in XmlArrayItem below.
        ''' </summary>
        Private arrayCTGsOtorgadosAResolverField() As CTGOtorgadosAResolverType
        
        ''' <summary>
        ''' Read from an arrayCTGsConfirmadosAResolver wrapper whose children are
        ''' CTGConfirmadosAResolver elements. IsNullable false means nil children are not expected.
        ''' </summary>
        Private arrayCTGsConfirmadosAResolverField() As CTGConfirmadosAResolverType
        
        ''' <summary>
        ''' Uses the same wrapper layout as the other arrayErrores properties: an arrayErrores
        ''' element holding error children.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("CTGRechazadosAResolver", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCTGsRechazadosAResolver() As CTGRechazadosAResolverType()
            Get
                ' Returns the live array. Writing to an element of it changes this object's
                ' contents.
                Return Me.arrayCTGsRechazadosAResolverField
            End Get
            Set
                Me.arrayCTGsRechazadosAResolverField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("CTGOtorgadosAResolver", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCTGsOtorgadosAResolver() As CTGOtorgadosAResolverType()
            Get
                ' Nothing when no such wrapper arrived, so guard this before looping over it.
                Return Me.arrayCTGsOtorgadosAResolverField
            End Get
            Set
                Me.arrayCTGsOtorgadosAResolverField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("CTGConfirmadosAResolver", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCTGsConfirmadosAResolver() As CTGConfirmadosAResolverType()
            Get
                ' Nothing when no such wrapper arrived. Loop over it only after that check.
                Return Me.arrayCTGsConfirmadosAResolverField
            End Get
            Set
                Me.arrayCTGsConfirmadosAResolverField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                ' Check this array together with the three lists: a reply can hold errors while
                ' its item lists are Nothing.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class ctgsPendientesResolucionRequestType
        
        ''' <summary>
        ''' The only member of this request type. The request body therefore carries just the auth
        ''' element.
        ''' </summary>
        Private authField As authType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosCambiarDestinoDestinatarioCTGRechazadoType
        
        ''' <summary>
        ''' Payload sent inside cambiarDestinoDestinatarioCTGRechazadoRequestType. None of its
        ''' value-type members has a Specified flag, so all six are always written.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' A 32-bit signed Integer, unlike the Long members around it. Values beyond ±2147483647
        ''' cannot be stored here.
        ''' </summary>
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' cuitDestino and cuitDestinatario are two separate Longs. Each is sent as 0 if left
        ''' unset.
        ''' </summary>
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
        ''' <summary>
        ''' UInteger holds 0 to 4294967295. Converting a negative Integer into it raises
        ''' OverflowException under Visual Basic's default overflow checking, so negatives fail
        ''' before serialization.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoLocalidadDestino() As Integer
            Get
                ' Returns 0 when unset, and 0 is then what gets serialized.
                Return Me.codigoLocalidadDestinoField
            End Get
            Set
                Me.codigoLocalidadDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestino() As Long
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestinatario() As Long
            Get
                Return Me.cuitDestinatarioField
            End Get
            Set
                Me.cuitDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kmARecorrer() As UInteger
            Get
                ' Returns the unsigned value. It is written to the XML as an unsignedInt, and as 0
                ' when never assigned.
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class cambiarDestinoDestinatarioCTGRechazadoRequestType
        
        ''' <summary>
        ''' Same two-part layout as the other request types: auth, plus a payload that is omitted
        ''' while it is Nothing.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Holds the payload defined just above. The serializer writes it under the element name
        ''' datosCambiarDestinoDestinatarioCTGRechazado.
        ''' </summary>
        Private datosCambiarDestinoDestinatarioCTGRechazadoField As datosCambiarDestinoDestinatarioCTGRechazadoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosCambiarDestinoDestinatarioCTGRechazado() As datosCambiarDestinoDestinatarioCTGRechazadoType
            Get
                Return Me.datosCambiarDestinoDestinatarioCTGRechazadoField
            End Get
            Set
                Me.datosCambiarDestinoDestinatarioCTGRechazadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class datosRegresarAOrigenCTGRechazadoType
        
        ''' <summary>
        ''' Payload for regresarAOrigenCTGRechazadoRequestType. It is a smaller set of the
        ''' change-destination payload: just cartaPorte, ctg and kmARecorrer.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' Same UInteger range as the kmARecorrer member above: 0 to 4294967295, always written,
        ''' and 0 when unset.
        ''' </summary>
        Private kmARecorrerField As UInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cartaPorte() As Long
            Get
                Return Me.cartaPorteField
            End Get
            Set
                Me.cartaPorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kmARecorrer() As UInteger
            Get
                Return Me.kmARecorrerField
            End Get
            Set
                Me.kmARecorrerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class regresarAOrigenCTGRechazadoRequestType
        
        ''' <summary>
        ''' Auth travels alongside the payload here as in every other request. Each of the two
        ''' elements is left out while it is Nothing.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' Holds the return-to-origin payload. Nothing sends the request with only auth.
        ''' </summary>
        Private datosRegresarAOrigenCTGRechazadoField As datosRegresarAOrigenCTGRechazadoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property auth() As authType
            Get
                Return Me.authField
            End Get
            Set
                Me.authField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosRegresarAOrigenCTGRechazado() As datosRegresarAOrigenCTGRechazadoType
            Get
                Return Me.datosRegresarAOrigenCTGRechazadoField
            End Get
            Set
                Me.datosRegresarAOrigenCTGRechazadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>  _
    <System.SerializableAttribute()>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v3.0/")>  _
    Public Class consultarCTGExcelReturnType
        
        ''' <summary>
        ''' archivo is kept as the raw string from the reply. Nothing here decodes or writes it to
        ''' disk, so a caller must do any conversion.
        ''' </summary>
        Private archivoField As String
        
        ''' <summary>
        ''' An independent error list. A reply may fill this while archivo stays Nothing, or the
        ''' other way round.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property archivo() As String
            Get
                ' Returns Nothing when the reply had no archivo element, so check it before
                ' converting or saving.
                Return Me.archivoField
            End Get
            Set
                Me.archivoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                ' Returns the stored array, or Nothing when no errors wrapper was present.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
End Namespace
