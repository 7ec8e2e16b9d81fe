' Data types for the CTG service's requests and replies, read and written by XmlSerializer when
' the SOAP client sends a call or parses its answer. Each class keeps its values in private fields
' behind public properties. Each type is placed in the CTGService_v1.1 XML namespace, while its
' child elements are written unqualified, without a namespace prefix. Every request type holds an
' authType credential block in its auth property next to that call's data. Each
' consultar...ReturnType, except consultarDetalleCTGDatosReturnType, returns its data together
' with an arrayErrores list. Option Strict Off lets this file's assignments narrow types
' implicitly, so a value out of range fails at run time rather than at compile time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Types that the g1AFIPTest proxy uses and no file of g1AFIPTest declares. They are the same schema types
' that g1AFIP declares for the same service, with the same XML namespace and element names.

Namespace g1AFIPTest
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class authType
        
        ''' <summary>
        ''' Every request type sends this credential block in its auth property; token and sign go
        ''' out as plain text elements, and this type does not check their content.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' A Long with no ...Specified companion, so XmlSerializer always writes it: if it is left
        ''' unset, the element goes out as 0 rather than being left out.
        ''' </summary>
        Private cuitRepresentadoField As Long
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                ' The getters and setters here only read and write the backing field; they do not
                ' validate, copy or convert.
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
                Me.cuitRepresentadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class cambiarDestinoDestinatarioCTGRechazadoRequestType
        
        ''' <summary>
        ''' When auth is Nothing, XmlSerializer leaves out the auth element, so a request built
        ''' without credentials still serializes and can be sent.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' This call has its own payload type, which adds a destination locality and two taxpayer
        ''' ids, while regresarAOrigenCTGRechazadoRequestType reuses the plain datosCTGType.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCTGExcelReturnType
        
        ''' <summary>
        ''' The file comes back as one string; this type neither decodes it nor checks its length.
        ''' </summary>
        Private archivoField As String
        
        ''' <summary>
        ''' Written as an arrayErrores element that contains one error element per string, for
        ''' example two messages give an array of length 2. If the reply has no arrayErrores
        ''' element, the property stays Nothing rather than an empty array, so callers must test for
        ''' Nothing before reading Length. The other return types' arrayErrores work the same way.
        ''' </summary>
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property archivo() As String
            Get
                Return Me.archivoField
            End Get
            Set
                Me.archivoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                ' Returns the stored array itself, not a copy, so any change a caller makes to an
                ' element shows up in this object.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCosechasRequestType
        
        ''' <summary>
        ''' The harvest query takes no filter; the only thing it sends is the credential block.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarCosechasReturnType
        
        ''' <summary>
        ''' Each cosecha element in the reply becomes one cosechaType. If the element is absent the
        ''' property is Nothing, and because IsNullable is false, Nothing items inside the array are
        ''' skipped when it is written.
        ''' </summary>
        Private arrayCosechasField() As cosechaType
        
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("cosecha", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCosechas() As cosechaType()
            Get
                Return Me.arrayCosechasField
            End Get
            Set
                Me.arrayCosechasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarDetalleCTGRequestType
        
        ''' <summary>
        ''' The credential block for the detail query, which is left out if it is Nothing.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' The CTG number being asked for. As a Long with no Specified companion it is always sent,
        ''' so an unset query asks for CTG 0.
        ''' </summary>
        Private ctgField As Long
        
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
        Public Property ctg() As Long
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarDetalleCTGReturnType
        
        ''' <summary>
        ''' The detail comes back as a single nested object. It stays Nothing when the reply has no
        ''' consultarDetalleCTGDatos element, so callers should check it, and arrayErrores, before
        ''' reading its fields.
        ''' </summary>
        Private consultarDetalleCTGDatosField As consultarDetalleCTGDatosReturnType
        
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property consultarDetalleCTGDatos() As consultarDetalleCTGDatosReturnType
            Get
                Return Me.consultarDetalleCTGDatosField
            End Get
            Set
                Me.consultarDetalleCTGDatosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarEspeciesRequestType
        
        ''' <summary>
        ''' Like the harvest query, the species query sends only the credential block.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarEspeciesReturnType
        
        ''' <summary>
        ''' Each especie element in the reply becomes one especieType. This list is Nothing when the
        ''' element is absent.
        ''' </summary>
        Private arrayEspeciesField() As especieType
        
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("especie", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayEspecies() As especieType()
            Get
                Return Me.arrayEspeciesField
            End Get
            Set
                Me.arrayEspeciesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarLocalidadesPorProvinciaRequestType
        
        ''' <summary>
        ''' The credential block for the locality query.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' An SByte, so it holds -128 to 127. It has the same type as provinciaType.codigo, so a
        ''' code read from consultarProvincias can be assigned here without conversion. The value is
        ''' always sent, and 0 if it is unset.
        ''' </summary>
        Private codigoProvinciaField As SByte
        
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
        Public Property codigoProvincia() As SByte
            Get
                Return Me.codigoProvinciaField
            End Get
            Set
                Me.codigoProvinciaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarLocalidadesPorProvinciaReturnType
        
        ''' <summary>
        ''' Each localidad element in the reply becomes one localidadType. The codigo of each one is
        ''' an Integer, the same type as
        ''' datosCambiarDestinoDestinatarioCTGRechazadoType.codigoLocalidadDestino.
        ''' </summary>
        Private arrayLocalidadesField() As localidadType
        
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("localidad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayLocalidades() As localidadType()
            Get
                Return Me.arrayLocalidadesField
            End Get
            Set
                Me.arrayLocalidadesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarProvinciasRequestType
        
        ''' <summary>
        ''' The province list query carries only the credential block.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarProvinciasReturnType
        
        ''' <summary>
        ''' Each provincia element in the reply becomes one provinciaType, or the property is
        ''' Nothing when the element is absent.
        ''' </summary>
        Private arrayProvinciasField() As provinciaType
        
        Private arrayErroresField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("provincia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayProvincias() As provinciaType()
            Get
                Return Me.arrayProvinciasField
            End Get
            Set
                Me.arrayProvinciasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As String()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosCTGType
        
        ''' <summary>
        ''' The waybill number and CTG number that identify the document.
        ''' regresarAOrigenCTGRechazadoRequestType sends this type, and both Longs are always
        ''' written.
        ''' </summary>
        Private cartaPorteField As Long
        
        ''' <summary>
        ''' Written after cartaPorte, since XmlSerializer writes elements in property order;
        ''' reordering the properties would change the XML that goes out.
        ''' </summary>
        Private ctgField As Long
        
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
    End Class
    
    ''' <summary>
    ''' Adds one more level of nesting than the other reply types: the server status values sit
    ''' inside a response element, not directly in this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class dummyResponseType
        
        ''' <summary>
        ''' Nothing when the reply has no response element; the three server values are read through
        ''' this object.
        ''' </summary>
        Private responseField As dummyReturnType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property response() As dummyReturnType
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class regresarAOrigenCTGRechazadoRequestType
        
        ''' <summary>
        ''' The credential block for the return-to-origin call.
        ''' </summary>
        Private authField As authType
        
        ''' <summary>
        ''' This call's payload reuses datosCTGType, so only cartaPorte and ctg are sent, with no
        ''' destination data.
        ''' </summary>
        Private datosRegresarAOrigenCTGRechazadoField As datosCTGType
        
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
        Public Property datosRegresarAOrigenCTGRechazado() As datosCTGType
            Get
                Return Me.datosRegresarAOrigenCTGRechazadoField
            End Get
            Set
                Me.datosRegresarAOrigenCTGRechazadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class consultarDetalleCTGDatosReturnType
        
        ''' <summary>
        ''' The CTG number the detail describes, read back as a Long. It is 0 if the reply leaves it
        ''' out.
        ''' </summary>
        Private ctgField As Long
        
        ''' <summary>
        ''' Most values in the detail are kept as text, unlike the request types, where the same
        ''' taxpayer ids are Longs. Reusing one of them in a request needs an explicit conversion.
        ''' </summary>
        Private solicitanteField As String
        
        Private cartaPorteField As Long
        
        Private estadoField As String
        
        ''' <summary>
        ''' The dates are kept as strings, so XmlSerializer does not parse them and their format is
        ''' whatever the service sends. Comparing or sorting them needs a parse first.
        ''' </summary>
        Private fechaEmisionField As String
        
        Private fechaVigenciaDesdeField As String
        
        Private fechaVigenciaHastaField As String
        
        Private cuitCanjeadorField As String
        
        Private especieField As String
        
        Private cuitDestinoField As String
        
        Private cuitDestinatarioField As String
        
        ''' <summary>
        ''' Optional in the reply. Read it only when establecimientoSpecified is True, because a
        ''' missing element leaves this at 0, which cannot be told apart from a real 0.
        ''' </summary>
        Private establecimientoField As Long
        
        ''' <summary>
        ''' The presence flag for establecimiento. XmlSerializer finds it by the property name
        ''' establecimientoSpecified, not by this field's name.
        ''' </summary>
        Private establecimientoFieldSpecified As Boolean
        
        Private localidadOrigenField As String
        
        Private localidadDestinoField As String
        
        Private cosechaField As String
        
        Private cuitTransportistaField As String
        
        ''' <summary>
        ''' An Integer that is always present in the type, so if the element is missing it reads as
        ''' 0.
        ''' </summary>
        Private cantidadHorasField As Integer
        
        Private patenteVehiculoField As String
        
        Private pesoNetoCargaField As Long
        
        ''' <summary>
        ''' An UInteger, so a negative value cannot be stored here. With Option Strict Off,
        ''' assigning a negative number compiles and then throws an OverflowException when it runs.
        ''' </summary>
        Private kmRecorridosField As UInteger
        
        ''' <summary>
        ''' An optional Decimal, which stays 0 when absent. Read it only when
        ''' tarifaReferenciaSpecified is True.
        ''' </summary>
        Private tarifaReferenciaField As Decimal
        
        ''' <summary>
        ''' The presence flag for tarifaReferencia, set by XmlSerializer when the element appears in
        ''' the reply.
        ''' </summary>
        Private tarifaReferenciaFieldSpecified As Boolean
        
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
        Public Property solicitante() As String
            Get
                Return Me.solicitanteField
            End Get
            Set
                Me.solicitanteField = value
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
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmision() As String
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVigenciaDesde() As String
            Get
                Return Me.fechaVigenciaDesdeField
            End Get
            Set
                Me.fechaVigenciaDesdeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVigenciaHasta() As String
            Get
                Return Me.fechaVigenciaHastaField
            End Get
            Set
                Me.fechaVigenciaHastaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCanjeador() As String
            Get
                Return Me.cuitCanjeadorField
            End Get
            Set
                Me.cuitCanjeadorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property especie() As String
            Get
                Return Me.especieField
            End Get
            Set
                Me.especieField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestino() As String
            Get
                Return Me.cuitDestinoField
            End Get
            Set
                Me.cuitDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDestinatario() As String
            Get
                Return Me.cuitDestinatarioField
            End Get
            Set
                Me.cuitDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property establecimiento() As Long
            Get
                Return Me.establecimientoField
            End Get
            Set
                Me.establecimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property establecimientoSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML. XmlSerializer still uses it, by its
                ' name pattern, to decide whether establecimiento is written and to record whether
                ' it was read.
                Return Me.establecimientoFieldSpecified
            End Get
            Set
                ' Setting this to True when writing makes the establecimiento element go out, and
                ' False leaves the element out whatever its value is.
                Me.establecimientoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadOrigen() As String
            Get
                Return Me.localidadOrigenField
            End Get
            Set
                Me.localidadOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadDestino() As String
            Get
                Return Me.localidadDestinoField
            End Get
            Set
                Me.localidadDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cosecha() As String
            Get
                Return Me.cosechaField
            End Get
            Set
                Me.cosechaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As String
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadHoras() As Integer
            Get
                Return Me.cantidadHorasField
            End Get
            Set
                Me.cantidadHorasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property patenteVehiculo() As String
            Get
                Return Me.patenteVehiculoField
            End Get
            Set
                Me.patenteVehiculoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoCarga() As Long
            Get
                Return Me.pesoNetoCargaField
            End Get
            Set
                Me.pesoNetoCargaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kmRecorridos() As UInteger
            Get
                Return Me.kmRecorridosField
            End Get
            Set
                Me.kmRecorridosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tarifaReferencia() As Decimal
            Get
                Return Me.tarifaReferenciaField
            End Get
            Set
                Me.tarifaReferenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tarifaReferenciaSpecified() As Boolean
            Get
                ' Like establecimientoSpecified, this is the hidden presence flag for
                ' tarifaReferencia.
                Return Me.tarifaReferenciaFieldSpecified
            End Get
            Set
                ' When writing, tarifaReferencia is sent only if this is True; on its own,
                ' assigning tarifaReferencia does not set it.
                Me.tarifaReferenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class cosechaType
        
        ''' <summary>
        ''' Harvest codes are strings, while species codes are Integers and province codes are
        ''' SBytes, so these codes cannot be swapped for one another without conversion.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class datosCambiarDestinoDestinatarioCTGRechazadoType
        
        ''' <summary>
        ''' The waybill and CTG numbers come first and are always written, as Longs.
        ''' </summary>
        Private cartaPorteField As Long
        
        Private ctgField As Long
        
        ''' <summary>
        ''' The new destination's locality code, an Integer that matches localidadType.codigo, so a
        ''' value from consultarLocalidadesPorProvincia fits without conversion.
        ''' </summary>
        Private codigoLocalidadDestinoField As Integer
        
        ''' <summary>
        ''' The destination's and recipient's taxpayer ids are Longs here, but strings in
        ''' consultarDetalleCTGDatosReturnType.
        ''' </summary>
        Private cuitDestinoField As Long
        
        Private cuitDestinatarioField As Long
        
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class dummyReturnType
        
        ''' <summary>
        ''' The dummy reply's three server status values, each kept as plain text; this type does
        ''' not interpret them.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class especieType
        
        ''' <summary>
        ''' A species code held as an Integer; if the reply has no codigo element it reads as 0.
        ''' </summary>
        Private codigoField As Integer
        
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class localidadType
        
        ''' <summary>
        ''' A locality code held as an Integer; its descripcion is plain text.
        ''' </summary>
        Private codigoField As Integer
        
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsctg.afip.gov.ar/CTGService_v1.1/")>  _
    Public Class provinciaType
        
        ''' <summary>
        ''' An SByte, like consultarLocalidadesPorProvinciaRequestType.codigoProvincia. A code in
        ''' the reply outside -128 to 127 makes deserialization of the whole reply fail.
        ''' </summary>
        Private codigoField As SByte
        
        ''' <summary>
        ''' The province name as text; XmlSerializer leaves it Nothing when the element is absent.
        ''' </summary>
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As SByte
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
End Namespace
