Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
' Request, response and event types of the wsfev1 client in Service.vb (namespace
' http://ar.gov.afip.dif.FEV1/), written from the service's element names and from how
' Service.vb and the Factura F1... methods use them.

Namespace f1AFIPTest
    
    ''' <summary>
    ''' Credentials block: Token and Sign as text and Cuit as a Long, which holds values above
    ''' Integer's 2,147,483,647, such as any 11-digit number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEAuthRequest
        
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' Cuit has no Specified flag, so it is always written; an unset Cuit goes out as 0.
        ''' </summary>
        Private cuitField As Long
        
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Authorization request: one header plus the detail records. Nothing here ties
    ''' FeCabReq.CantReg to the length of FeDetReq; whoever fills the request sets both, e.g. three
    ''' items with CantReg left at 0 are sent as such.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAERequest
        
        ''' <summary>
        ''' Declared as the FECAE header subclass, so the element is written under that type without
        ''' an xsi:type attribute.
        ''' </summary>
        Private feCabReqField As FECAECabRequest
        
        Private feDetReqField As FECAEDetRequest()
        
        Public Property FeCabReq() As FECAECabRequest
            Get
                Return Me.feCabReqField
            End Get
            Set
                Me.feCabReqField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a FeDetReq wrapper with one FECAEDetRequest child per item; Nothing entries
        ''' are skipped because IsNullable is False, and a Nothing array leaves FeDetReq out
        ''' entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("FECAEDetRequest", IsNullable:=false)>  _
        Public Property FeDetReq() As FECAEDetRequest()
            Get
                Return Me.feDetReqField
            End Get
            Set
                Me.feDetReqField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Adds no members; it only gives the header of this request path a type of its own while
    ''' sharing FECabRequest's fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAECabRequest
        Inherits FECabRequest
        
    End Class
    
    ''' <summary>
    ''' Shared header fields. The XmlInclude attributes let XmlSerializer accept the two subclasses
    ''' where FECabRequest is declared, naming the one used with xsi:type; a further subclass
    ''' without its own XmlInclude here cannot be serialized through a FECabRequest-typed member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEACabRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAECabRequest)),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECabRequest
        
        ''' <summary>
        ''' All three fields are Integers with no Specified companion, so each is always written and
        ''' an unset one goes out as 0.
        ''' </summary>
        Private cantRegField As Integer
        
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        Public Property CantReg() As Integer
            Get
                Return Me.cantRegField
            End Get
            Set
                Me.cantRegField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set
                Me.cbteTipoField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Header of the CAEA path; like FECAECabRequest it adds nothing to FECabRequest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEACabRequest
        Inherits FECabRequest
        
    End Class
    
    ''' <summary>
    ''' Adds no members; it supplies the item type of FECAERequest.FeDetReq.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEDetRequest
        Inherits FEDetRequest
        
    End Class
    
    ''' <summary>
    ''' Detail of one record. XmlSerializer writes base-class members before those of a subclass, so
    ''' in FECAEADetRequest the CAEA elements follow Actividades. The XmlIncludes cover the two
    ''' request subclasses and FECompConsResponse, which reuses these fields on the reply side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECompConsResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEADetRequest)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEDetRequest)),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEDetRequest
        
        ''' <summary>
        ''' Numeric fields without a Specified flag, Concepto through ImpIVA, are always written, 0
        ''' when unset; String fields left Nothing are omitted.
        ''' </summary>
        Private conceptoField As Integer
        
        Private docTipoField As Integer
        
        ''' <summary>
        ''' DocNro, CbteDesde and CbteHasta are Long, so numbers beyond 2,147,483,647 fit.
        ''' </summary>
        Private docNroField As Long
        
        Private cbteDesdeField As Long
        
        Private cbteHastaField As Long
        
        ''' <summary>
        ''' Dates in this class are plain strings sent exactly as assigned; nothing here formats or
        ''' validates them.
        ''' </summary>
        Private cbteFchField As String
        
        ''' <summary>
        ''' Amounts are Doubles written in round-trip form with invariant culture, e.g. 0.1 + 0.2
        ''' goes out as 0.30000000000000004; nothing in this class rounds them or checks that the
        ''' totals add up.
        ''' </summary>
        Private impTotalField As Double
        
        Private impTotConcField As Double
        
        Private impNetoField As Double
        
        Private impOpExField As Double
        
        Private impTribField As Double
        
        Private impIVAField As Double
        
        Private fchServDesdeField As String
        
        Private fchServHastaField As String
        
        Private fchVtoPagoField As String
        
        Private monIdField As String
        
        ''' <summary>
        ''' Written only when monCotizFieldSpecified is True, see MonCotizSpecified.
        ''' </summary>
        Private monCotizField As Double
        
        ''' <summary>
        ''' Gates MonCotiz through XmlSerializer's Specified convention: MonCotiz is written only
        ''' when this is True, and on reading it is set True when the element is present. Assigning
        ''' MonCotiz = 1 alone leaves the flag False and no MonCotiz element is sent.
        ''' </summary>
        Private monCotizFieldSpecified As Boolean
        
        Private canMisMonExtField As String
        
        ''' <summary>
        ''' Sent only when CondicionIVAReceptorIdSpecified is True, by the same convention as
        ''' MonCotiz.
        ''' </summary>
        Private condicionIVAReceptorIdField As Integer
        
        ''' <summary>
        ''' False by default, so an assigned CondicionIVAReceptorId is dropped from the XML until
        ''' this flag is set True.
        ''' </summary>
        Private condicionIVAReceptorIdFieldSpecified As Boolean
        
        ''' <summary>
        ''' The array and object members from here on stay Nothing unless assigned, and a Nothing
        ''' member is left out of the XML.
        ''' </summary>
        Private cbtesAsocField As CbteAsoc()
        
        Private tributosField As Tributo()
        
        Private ivaField As AlicIva()
        
        Private opcionalesField As Opcional()
        
        Private compradoresField As Comprador()
        
        Private periodoAsocField As Periodo
        
        Private actividadesField As Actividad()
        
        Public Property Concepto() As Integer
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        Public Property DocTipo() As Integer
            Get
                Return Me.docTipoField
            End Get
            Set
                Me.docTipoField = value
            End Set
        End Property
        
        Public Property DocNro() As Long
            Get
                Return Me.docNroField
            End Get
            Set
                Me.docNroField = value
            End Set
        End Property
        
        Public Property CbteDesde() As Long
            Get
                Return Me.cbteDesdeField
            End Get
            Set
                Me.cbteDesdeField = value
            End Set
        End Property
        
        Public Property CbteHasta() As Long
            Get
                Return Me.cbteHastaField
            End Get
            Set
                Me.cbteHastaField = value
            End Set
        End Property
        
        Public Property CbteFch() As String
            Get
                Return Me.cbteFchField
            End Get
            Set
                Me.cbteFchField = value
            End Set
        End Property
        
        Public Property ImpTotal() As Double
            Get
                Return Me.impTotalField
            End Get
            Set
                Me.impTotalField = value
            End Set
        End Property
        
        Public Property ImpTotConc() As Double
            Get
                Return Me.impTotConcField
            End Get
            Set
                Me.impTotConcField = value
            End Set
        End Property
        
        Public Property ImpNeto() As Double
            Get
                Return Me.impNetoField
            End Get
            Set
                Me.impNetoField = value
            End Set
        End Property
        
        Public Property ImpOpEx() As Double
            Get
                Return Me.impOpExField
            End Get
            Set
                Me.impOpExField = value
            End Set
        End Property
        
        Public Property ImpTrib() As Double
            Get
                Return Me.impTribField
            End Get
            Set
                Me.impTribField = value
            End Set
        End Property
        
        Public Property ImpIVA() As Double
            Get
                Return Me.impIVAField
            End Get
            Set
                Me.impIVAField = value
            End Set
        End Property
        
        Public Property FchServDesde() As String
            Get
                Return Me.fchServDesdeField
            End Get
            Set
                Me.fchServDesdeField = value
            End Set
        End Property
        
        Public Property FchServHasta() As String
            Get
                Return Me.fchServHastaField
            End Get
            Set
                Me.fchServHastaField = value
            End Set
        End Property
        
        Public Property FchVtoPago() As String
            Get
                Return Me.fchVtoPagoField
            End Get
            Set
                Me.fchVtoPagoField = value
            End Set
        End Property
        
        Public Property MonId() As String
            Get
                Return Me.monIdField
            End Get
            Set
                Me.monIdField = value
            End Set
        End Property
        
        Public Property MonCotiz() As Double
            Get
                Return Me.monCotizField
            End Get
            Set
                Me.monCotizField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; the serializer only consults it to
        ''' decide whether MonCotiz is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MonCotizSpecified() As Boolean
            Get
                Return Me.monCotizFieldSpecified
            End Get
            Set
                Me.monCotizFieldSpecified = value
            End Set
        End Property
        
        Public Property CanMisMonExt() As String
            Get
                Return Me.canMisMonExtField
            End Get
            Set
                Me.canMisMonExtField = value
            End Set
        End Property
        
        Public Property CondicionIVAReceptorId() As Integer
            Get
                Return Me.condicionIVAReceptorIdField
            End Get
            Set
                Me.condicionIVAReceptorIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Not an element of its own; it only controls whether CondicionIVAReceptorId is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CondicionIVAReceptorIdSpecified() As Boolean
            Get
                Return Me.condicionIVAReceptorIdFieldSpecified
            End Get
            Set
                Me.condicionIVAReceptorIdFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each array property is written as a wrapper element named after the property with one
        ''' child per item, named by XmlArrayItem; with IsNullable False, Nothing items are skipped
        ''' instead of being sent as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("CbteAsoc", IsNullable:=false)>  _
        Public Property CbtesAsoc() As CbteAsoc()
            Get
                Return Me.cbtesAsocField
            End Get
            Set
                Me.cbtesAsocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tributos wrapper with Tributo children; an empty array yields an empty wrapper, Nothing
        ''' yields none.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Tributo", IsNullable:=false)>  _
        Public Property Tributos() As Tributo()
            Get
                Return Me.tributosField
            End Get
            Set
                Me.tributosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property is Iva but its items are named AlicIva, so the XML shows Iva holding
        ''' AlicIva elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("AlicIva", IsNullable:=false)>  _
        Public Property Iva() As AlicIva()
            Get
                Return Me.ivaField
            End Get
            Set
                Me.ivaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Opcional", IsNullable:=false)>  _
        Public Property Opcionales() As Opcional()
            Get
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Comprador", IsNullable:=false)>  _
        Public Property Compradores() As Comprador()
            Get
                Return Me.compradoresField
            End Get
            Set
                Me.compradoresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A single object, not an array, so it is written as one PeriodoAsoc element holding
        ''' FchDesde and FchHasta.
        ''' </summary>
        Public Property PeriodoAsoc() As Periodo
            Get
                Return Me.periodoAsocField
            End Get
            Set
                Me.periodoAsocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Actividades wrapper with Actividad children, each carrying only a Long Id.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Actividad", IsNullable:=false)>  _
        Public Property Actividades() As Actividad()
            Get
                Return Me.actividadesField
            End Get
            Set
                Me.actividadesField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Detail record of the CAEA path: every FEDetRequest field plus CAEA and CbteFchHsGen, both
    ''' strings omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEADetRequest
        Inherits FEDetRequest
        
        Private cAEAField As String
        
        Private cbteFchHsGenField As String
        
        Public Property CAEA() As String
            Get
                Return Me.cAEAField
            End Get
            Set
                Me.cAEAField = value
            End Set
        End Property
        
        Public Property CbteFchHsGen() As String
            Get
                Return Me.cbteFchHsGenField
            End Get
            Set
                Me.cbteFchHsGenField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Result of a single-record query. It inherits every FEDetRequest field, so the queried record
    ''' comes back in the request's own shape, and adds the outcome fields; PtoVta and CbteTipo are
    ''' declared here because FEDetRequest has neither.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECompConsResponse
        Inherits FEDetRequest
        
        Private resultadoField As String
        
        Private codAutorizacionField As String
        
        Private emisionTipoField As String
        
        Private fchVtoField As String
        
        Private fchProcesoField As String
        
        ''' <summary>
        ''' Read from an Observaciones wrapper with Obs children; stays Nothing when the wrapper is
        ''' missing.
        ''' </summary>
        Private observacionesField As Obs()
        
        ''' <summary>
        ''' These two Integers stay 0 when their elements are absent.
        ''' </summary>
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property CodAutorizacion() As String
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property
        
        Public Property EmisionTipo() As String
            Get
                Return Me.emisionTipoField
            End Get
            Set
                Me.emisionTipoField = value
            End Set
        End Property
        
        Public Property FchVto() As String
            Get
                Return Me.fchVtoField
            End Get
            Set
                Me.fchVtoField = value
            End Set
        End Property
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Obs", IsNullable:=false)>  _
        Public Property Observaciones() As Obs()
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set
                Me.cbteTipoField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Reference to another document attached to a detail record. Cuit here is a String, unlike
    ''' FEAuthRequest.Cuit, so it is written as given and left out when Nothing, while Tipo, PtoVta
    ''' and Nro are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CbteAsoc
        
        Private tipoField As Integer
        
        Private ptoVtaField As Integer
        
        ''' <summary>
        ''' Nro is a Long, so it takes numbers past Integer's range.
        ''' </summary>
        Private nroField As Long
        
        Private cuitField As String
        
        Private cbteFchField As String
        
        Public Property Tipo() As Integer
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property Nro() As Long
            Get
                Return Me.nroField
            End Get
            Set
                Me.nroField = value
            End Set
        End Property
        
        Public Property Cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        Public Property CbteFch() As String
            Get
                Return Me.cbteFchField
            End Get
            Set
                Me.cbteFchField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' One tax line of a detail record; its Id is a Short, range -32,768 to 32,767, so with VB's
    ''' default overflow checking, assigning 40000 raises OverflowException even under Option Strict
    ''' Off.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Tributo
        
        Private idField As Short
        
        Private descField As String
        
        ''' <summary>
        ''' BaseImp, Alic and Importe are independent; nothing computes Importe from the other two,
        ''' e.g. BaseImp 100 and Alic 21 leave Importe at 0 until it is assigned.
        ''' </summary>
        Private baseImpField As Double
        
        Private alicField As Double
        
        Private importeField As Double
        
        Public Property Id() As Short
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property BaseImp() As Double
            Get
                Return Me.baseImpField
            End Get
            Set
                Me.baseImpField = value
            End Set
        End Property
        
        Public Property Alic() As Double
            Get
                Return Me.alicField
            End Get
            Set
                Me.alicField = value
            End Set
        End Property
        
        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' One VAT line; Id is an Integer and Importe is whatever the caller assigns, with no link to
    ''' BaseImp.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class AlicIva
        
        Private idField As Integer
        
        Private baseImpField As Double
        
        Private importeField As Double
        
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property BaseImp() As Double
            Get
                Return Me.baseImpField
            End Get
            Set
                Me.baseImpField = value
            End Set
        End Property
        
        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id and Valor are both strings, sent verbatim and omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Opcional
        
        Private idField As String
        
        Private valorField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Valor() As String
            Get
                Return Me.valorField
            End Get
            Set
                Me.valorField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Buyer entry; DocNro is a Long like FEDetRequest.DocNro, and nothing checks Porcentaje values
    ''' across the Compradores array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Comprador
        
        Private docTipoField As Integer
        
        Private docNroField As Long
        
        Private porcentajeField As Double
        
        Public Property DocTipo() As Integer
            Get
                Return Me.docTipoField
            End Get
            Set
                Me.docTipoField = value
            End Set
        End Property
        
        Public Property DocNro() As Long
            Get
                Return Me.docNroField
            End Get
            Set
                Me.docNroField = value
            End Set
        End Property
        
        Public Property Porcentaje() As Double
            Get
                Return Me.porcentajeField
            End Get
            Set
                Me.porcentajeField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Pair of date strings, each omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Periodo
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Only member is a Long Id, always written, so an Actividad left unset sends 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Actividad
        
        Private idField As Long
        
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Observation attached to a record in a reply; Code is 0 and Msg Nothing when their elements
    ''' are missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Obs
        
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Error entry of a reply; Code is 0 when the element is missing, so inspect Msg as well before
    ''' treating 0 as no error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Err
        
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Event entry of a reply, read from Evt elements inside an Events wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Evt
        
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Reply of an authorization request: header, one detail per record, plus Events and Errors.
    ''' Each array is Nothing when its wrapper is absent, so callers check for Nothing before
    ''' indexing or looping with For Each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEResponse
        
        Private feCabRespField As FECAECabResponse
        
        ''' <summary>
        ''' Items named FECAEDetResponse are read as that class, so CAE and CAEFchVto are available
        ''' on each item without a cast.
        ''' </summary>
        Private feDetRespField As FECAEDetResponse()
        
        Private eventsField As Evt()
        
        Private errorsField As Err()
        
        Public Property FeCabResp() As FECAECabResponse
            Get
                Return Me.feCabRespField
            End Get
            Set
                Me.feCabRespField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("FECAEDetResponse", IsNullable:=false)>  _
        Public Property FeDetResp() As FECAEDetResponse()
            Get
                Return Me.feDetRespField
            End Get
            Set
                Me.feDetRespField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Header of the CAE path's reply; adds nothing to FECabResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAECabResponse
        Inherits FECabResponse
        
    End Class
    
    ''' <summary>
    ''' Header data of a reply: the echoed request keys plus processing data. Resultado and
    ''' Reproceso are kept as the text received; the XmlIncludes let the two subclasses appear where
    ''' FECabResponse is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEACabResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAECabResponse)),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECabResponse
        
        ''' <summary>
        ''' Cuit is a Long as in FEAuthRequest, so an 11-digit value reads without overflow.
        ''' </summary>
        Private cuitField As Long
        
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        Private fchProcesoField As String
        
        Private cantRegField As Integer
        
        Private resultadoField As String
        
        Private reprocesoField As String
        
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set
                Me.cbteTipoField = value
            End Set
        End Property
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        Public Property CantReg() As Integer
            Get
                Return Me.cantRegField
            End Get
            Set
                Me.cantRegField = value
            End Set
        End Property
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property Reproceso() As String
            Get
                Return Me.reprocesoField
            End Get
            Set
                Me.reprocesoField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Header of the CAEA path's reply; adds nothing to FECabResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEACabResponse
        Inherits FECabResponse
        
    End Class
    
    ''' <summary>
    ''' Per-record result of the CAE path: FEDetResponse fields first, then CAE and CAEFchVto, both
    ''' kept as text and Nothing when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEDetResponse
        Inherits FEDetResponse
        
        Private cAEField As String
        
        Private cAEFchVtoField As String
        
        Public Property CAE() As String
            Get
                Return Me.cAEField
            End Get
            Set
                Me.cAEField = value
            End Set
        End Property
        
        Public Property CAEFchVto() As String
            Get
                Return Me.cAEFchVtoField
            End Get
            Set
                Me.cAEFchVtoField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Per-record fields common to both reply paths, read in the same order as they are declared;
    ''' Resultado is text and Observaciones is Nothing when the record has no Observaciones wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEADetResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEDetResponse)),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEDetResponse
        
        Private conceptoField As Integer
        
        Private docTipoField As Integer
        
        Private docNroField As Long
        
        Private cbteDesdeField As Long
        
        Private cbteHastaField As Long
        
        Private cbteFchField As String
        
        Private resultadoField As String
        
        Private observacionesField As Obs()
        
        Public Property Concepto() As Integer
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        Public Property DocTipo() As Integer
            Get
                Return Me.docTipoField
            End Get
            Set
                Me.docTipoField = value
            End Set
        End Property
        
        Public Property DocNro() As Long
            Get
                Return Me.docNroField
            End Get
            Set
                Me.docNroField = value
            End Set
        End Property
        
        Public Property CbteDesde() As Long
            Get
                Return Me.cbteDesdeField
            End Get
            Set
                Me.cbteDesdeField = value
            End Set
        End Property
        
        Public Property CbteHasta() As Long
            Get
                Return Me.cbteHastaField
            End Get
            Set
                Me.cbteHastaField = value
            End Set
        End Property
        
        Public Property CbteFch() As String
            Get
                Return Me.cbteFchField
            End Get
            Set
                Me.cbteFchField = value
            End Set
        End Property
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Obs", IsNullable:=false)>  _
        Public Property Observaciones() As Obs()
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Per-record result of the CAEA path, adding the CAEA string to FEDetResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEADetResponse
        Inherits FEDetResponse
        
        Private cAEAField As String
        
        Public Property CAEA() As String
            Get
                Return Me.cAEAField
            End Get
            Set
                Me.cAEAField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Request of the CAEA path: header and FECAEADetRequest items; as with FECAERequest, CantReg
    ''' is not derived from the array length.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEARequest
        
        Private feCabReqField As FECAEACabRequest
        
        Private feDetReqField As FECAEADetRequest()
        
        Public Property FeCabReq() As FECAEACabRequest
            Get
                Return Me.feCabReqField
            End Get
            Set
                Me.feCabReqField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("FECAEADetRequest", IsNullable:=false)>  _
        Public Property FeDetReq() As FECAEADetRequest()
            Get
                Return Me.feDetReqField
            End Get
            Set
                Me.feDetReqField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Reply of the CAEA path, laid out like FECAEResponse with CAEA-typed header and details.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAResponse
        
        Private feCabRespField As FECAEACabResponse
        
        Private feDetRespField As FECAEADetResponse()
        
        Private eventsField As Evt()
        
        Private errorsField As Err()
        
        Public Property FeCabResp() As FECAEACabResponse
            Get
                Return Me.feCabRespField
            End Get
            Set
                Me.feCabRespField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("FECAEADetResponse", IsNullable:=false)>  _
        Public Property FeDetResp() As FECAEADetResponse()
            Get
                Return Me.feDetRespField
            End Get
            Set
                Me.feDetRespField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' RegXReq is an Integer left at 0 when missing, so 0 cannot be told apart from an absent
    ''' value; check Errors first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FERegXReqResponse
        
        Private regXReqField As Integer
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property RegXReq() As Integer
            Get
                Return Me.regXReqField
            End Get
            Set
                Me.regXReqField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Reply of the connectivity check: three strings, each Nothing when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DummyResponse
        
        Private appServerField As String
        
        Private dbServerField As String
        
        Private authServerField As String
        
        Public Property AppServer() As String
            Get
                Return Me.appServerField
            End Get
            Set
                Me.appServerField = value
            End Set
        End Property
        
        Public Property DbServer() As String
            Get
                Return Me.dbServerField
            End Get
            Set
                Me.dbServerField = value
            End Set
        End Property
        
        Public Property AuthServer() As String
            Get
                Return Me.authServerField
            End Get
            Set
                Me.authServerField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Last-number reply; CbteNro is an Integer here while FECompConsultaReq.CbteNro is a Long, so
    ''' a value read here widens to Long without loss when copied there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FERecuperaLastCbteResponse
        
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        Private cbteNroField As Integer
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set
                Me.cbteTipoField = value
            End Set
        End Property
        
        Public Property CbteNro() As Integer
            Get
                Return Me.cbteNroField
            End Get
            Set
                Me.cbteNroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Key of a single-record query: type, number and point of sale, all always written, so an
    ''' unset field is sent as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECompConsultaReq
        
        Private cbteTipoField As Integer
        
        Private cbteNroField As Long
        
        Private ptoVtaField As Integer
        
        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set
                Me.cbteTipoField = value
            End Set
        End Property
        
        Public Property CbteNro() As Long
            Get
                Return Me.cbteNroField
            End Get
            Set
                Me.cbteNroField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' ResultGet is a single FECompConsResponse, not an array, so it has no XmlArrayItem and is
    ''' Nothing when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECompConsultaResponse
        
        Private resultGetField As FECompConsResponse
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property ResultGet() As FECompConsResponse
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Reply carrying one FECAEAGet in ResultGet, Nothing when absent, plus the usual Errors and
    ''' Events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAGetResponse
        
        Private resultGetField As FECAEAGet
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property ResultGet() As FECAEAGet
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' CAEA data: Periodo as Integer, Orden as Short, and the validity, limit and processing dates
    ''' kept as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAGet
        
        Private cAEAField As String
        
        Private periodoField As Integer
        
        Private ordenField As Short
        
        Private fchVigDesdeField As String
        
        Private fchVigHastaField As String
        
        Private fchTopeInfField As String
        
        Private fchProcesoField As String
        
        Private observacionesField As Obs()
        
        Public Property CAEA() As String
            Get
                Return Me.cAEAField
            End Get
            Set
                Me.cAEAField = value
            End Set
        End Property
        
        Public Property Periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        Public Property Orden() As Short
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        Public Property FchVigDesde() As String
            Get
                Return Me.fchVigDesdeField
            End Get
            Set
                Me.fchVigDesdeField = value
            End Set
        End Property
        
        Public Property FchVigHasta() As String
            Get
                Return Me.fchVigHastaField
            End Get
            Set
                Me.fchVigHastaField = value
            End Set
        End Property
        
        Public Property FchTopeInf() As String
            Get
                Return Me.fchTopeInfField
            End Get
            Set
                Me.fchTopeInfField = value
            End Set
        End Property
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Obs", IsNullable:=false)>  _
        Public Property Observaciones() As Obs()
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Reply listing FECAEASinMov entries under FECAEASinMov items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMovConsResponse
        
        Private resultGetField As FECAEASinMov()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("FECAEASinMov", IsNullable:=false)>  _
        Public Property ResultGet() As FECAEASinMov()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Entry of that list; PtoVta is 0 when its element is missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMov
        
        Private cAEAField As String
        
        Private fchProcesoField As String
        
        Private ptoVtaField As Integer
        
        Public Property CAEA() As String
            Get
                Return Me.cAEAField
            End Get
            Set
                Me.cAEAField = value
            End Set
        End Property
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Reply of a single informed CAEA; Resultado is text, compared as received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMovResponse
        
        Private cAEAField As String
        
        Private fchProcesoField As String
        
        Private ptoVtaField As Integer
        
        Private resultadoField As String
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property CAEA() As String
            Get
                Return Me.cAEAField
            End Get
            Set
                Me.cAEAField = value
            End Set
        End Property
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' ResultGet holds one Cotizacion, not a list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECotizacionResponse
        
        Private resultGetField As Cotizacion
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        Public Property ResultGet() As Cotizacion
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' MonCotiz has no Specified flag here, so on reading it is 0 when the element is missing,
    ''' unlike FEDetRequest.MonCotiz, which is only sent when flagged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Cotizacion
        
        Private monIdField As String
        
        Private monCotizField As Double
        
        Private fchCotizField As String
        
        Public Property MonId() As String
            Get
                Return Me.monIdField
            End Get
            Set
                Me.monIdField = value
            End Set
        End Property
        
        Public Property MonCotiz() As Double
            Get
                Return Me.monCotizField
            End Get
            Set
                Me.monCotizField = value
            End Set
        End Property
        
        Public Property FchCotiz() As String
            Get
                Return Me.fchCotizField
            End Get
            Set
                Me.fchCotizField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with TributoTipo items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FETributoResponse
        
        Private resultGetField As TributoTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("TributoTipo", IsNullable:=false)>  _
        Public Property ResultGet() As TributoTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is a Short, the same type as Tributo.Id, so it copies over without conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class TributoTipo
        
        Private idField As Short
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Id() As Short
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with Moneda items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class MonedaResponse
        
        Private resultGetField As Moneda()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Moneda", IsNullable:=false)>  _
        Public Property ResultGet() As Moneda()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is a String, the same type as FEDetRequest.MonId, so an Id can be assigned to MonId
    ''' unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Moneda
        
        Private idField As String
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with IvaTipo items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class IvaTipoResponse
        
        Private resultGetField As IvaTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("IvaTipo", IsNullable:=false)>  _
        Public Property ResultGet() As IvaTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is a String here while AlicIva.Id is an Integer; under Option Strict Off the assignment
    ''' converts implicitly, so "5" becomes 5 and non-numeric text throws InvalidCastException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class IvaTipo
        
        Private idField As String
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with OpcionalTipo items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class OpcionalTipoResponse
        
        Private resultGetField As OpcionalTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("OpcionalTipo", IsNullable:=false)>  _
        Public Property ResultGet() As OpcionalTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is a String like Opcional.Id, so catalog ids copy over unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class OpcionalTipo
        
        Private idField As String
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with ConceptoTipo items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class ConceptoTipoResponse
        
        Private resultGetField As ConceptoTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("ConceptoTipo", IsNullable:=false)>  _
        Public Property ResultGet() As ConceptoTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is an Integer, the same type as FEDetRequest.Concepto.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class ConceptoTipo
        
        Private idField As Integer
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with PtoVenta items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEPtoVentaResponse
        
        Private resultGetField As PtoVenta()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("PtoVenta", IsNullable:=false)>  _
        Public Property ResultGet() As PtoVenta()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Nro is an Integer like FECabRequest.PtoVta; EmisionTipo, Bloqueado and FchBaja stay as the
    ''' text received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class PtoVenta
        
        Private nroField As Integer
        
        Private emisionTipoField As String
        
        Private bloqueadoField As String
        
        Private fchBajaField As String
        
        Public Property Nro() As Integer
            Get
                Return Me.nroField
            End Get
            Set
                Me.nroField = value
            End Set
        End Property
        
        Public Property EmisionTipo() As String
            Get
                Return Me.emisionTipoField
            End Get
            Set
                Me.emisionTipoField = value
            End Set
        End Property
        
        Public Property Bloqueado() As String
            Get
                Return Me.bloqueadoField
            End Get
            Set
                Me.bloqueadoField = value
            End Set
        End Property
        
        Public Property FchBaja() As String
            Get
                Return Me.fchBajaField
            End Get
            Set
                Me.fchBajaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with CbteTipo items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CbteTipoResponse
        
        Private resultGetField As CbteTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("CbteTipo", IsNullable:=false)>  _
        Public Property ResultGet() As CbteTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is an Integer, the same type as FECabRequest.CbteTipo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CbteTipo
        
        Private idField As Integer
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with CondicionIvaReceptor items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CondicionIvaReceptorResponse
        
        Private resultGetField As CondicionIvaReceptor()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("CondicionIvaReceptor", IsNullable:=false)>  _
        Public Property ResultGet() As CondicionIvaReceptor()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is an Integer, the same type as FEDetRequest.CondicionIVAReceptorId; copying it there is
    ''' not enough to send it, since CondicionIVAReceptorIdSpecified must also be set True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CondicionIvaReceptor
        
        Private idField As Integer
        
        Private descField As String
        
        Private cmp_ClaseField As String
        
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property Cmp_Clase() As String
            Get
                Return Me.cmp_ClaseField
            End Get
            Set
                Me.cmp_ClaseField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with DocTipo items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DocTipoResponse
        
        Private resultGetField As DocTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("DocTipo", IsNullable:=false)>  _
        Public Property ResultGet() As DocTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is an Integer, the same type as FEDetRequest.DocTipo and Comprador.DocTipo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DocTipo
        
        Private idField As Integer
        
        Private descField As String
        
        Private fchDesdeField As String
        
        Private fchHastaField As String
        
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set
                Me.fchDesdeField = value
            End Set
        End Property
        
        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set
                Me.fchHastaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with PaisTipo items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEPaisResponse
        
        Private resultGetField As PaisTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("PaisTipo", IsNullable:=false)>  _
        Public Property ResultGet() As PaisTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is a Short, range -32,768 to 32,767.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class PaisTipo
        
        Private idField As Short
        
        Private descField As String
        
        Public Property Id() As Short
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' List reply with ActividadesTipo items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEActividadesResponse
        
        Private resultGetField As ActividadesTipo()
        
        Private errorsField As Err()
        
        Private eventsField As Evt()
        
        <System.Xml.Serialization.XmlArrayItemAttribute("ActividadesTipo", IsNullable:=false)>  _
        Public Property ResultGet() As ActividadesTipo()
            Get
                Return Me.resultGetField
            End Get
            Set
                Me.resultGetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Err", IsNullable:=false)>  _
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Evt", IsNullable:=false)>  _
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Id is a Long, the same type as Actividad.Id, so it can be copied into an Actividad
    ''' unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class ActividadesTipo
        
        Private idField As Long
        
        Private ordenField As Short
        
        Private descField As String
        
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Orden() As Short
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Handler type for the FECAESolicitar completion; the e it gets holds the reply, the error and
    ''' the cancel flag of the asynchronous call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECAESolicitarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAESolicitarCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of an asynchronous FECAESolicitar call. Error, Cancelled and UserState come from
    ''' AsyncCompletedEventArgs and can be read without throwing; Result adds the FECAEResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAESolicitarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the call, element 0 being the reply; the constructor keeps the array
        ''' reference it is given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these, pairing the results with the call's
        ''' exception and cancel flag.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEResponse
            Get
                ' Throws TargetInvocationException wrapping Error when the call failed, or
                ' InvalidOperationException when it was cancelled, so handlers check Error and
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' CType of a Nothing element gives Nothing rather than an exception.
                Return CType(Me.results(0),FECAEResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FECompTotXRequest completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECompTotXRequestCompletedEventHandler(ByVal sender As Object, ByVal e As FECompTotXRequestCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FECompTotXRequest; Result is read as FERegXReqResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompTotXRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FERegXReqResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FERegXReqResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEDummy completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEDummyCompletedEventHandler(ByVal sender As Object, ByVal e As FEDummyCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEDummy; Result is read as DummyResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DummyResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FECompUltimoAutorizado completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECompUltimoAutorizadoCompletedEventHandler(ByVal sender As Object, ByVal e As FECompUltimoAutorizadoCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FECompUltimoAutorizado; Result is read as FERecuperaLastCbteResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompUltimoAutorizadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FERecuperaLastCbteResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FERecuperaLastCbteResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FECompConsultar completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECompConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECompConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FECompConsultar; Result is read as FECompConsultaResponse, whose ResultGet is a
    ''' single record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECompConsultaResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECompConsultaResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FECAEARegInformativo completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECAEARegInformativoCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEARegInformativoCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FECAEARegInformativo; Result is read as FECAEAResponse, the same reply type as
    ''' the CAEA request path.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEARegInformativoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FECAEASolicitar completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECAEASolicitarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASolicitarCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FECAEASolicitar; Result is read as FECAEAGetResponse, the same type
    ''' FECAEAConsultar returns, so one routine can read both replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASolicitarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAGetResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAGetResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FECAEASinMovimientoConsultar completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECAEASinMovimientoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASinMovimientoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FECAEASinMovimientoConsultar; Result is read as FECAEASinMovConsResponse, a list
    ''' reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASinMovimientoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEASinMovConsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEASinMovConsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FECAEASinMovimientoInformar completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECAEASinMovimientoInformarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASinMovimientoInformarCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FECAEASinMovimientoInformar; Result is read as FECAEASinMovResponse, a single
    ''' entry with Resultado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASinMovimientoInformarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEASinMovResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEASinMovResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FECAEAConsultar completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FECAEAConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEAConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FECAEAConsultar; Result is read as FECAEAGetResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEAConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAGetResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAGetResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetCotizacion completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetCotizacionCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetCotizacionCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetCotizacion; Result is read as FECotizacionResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetCotizacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECotizacionResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECotizacionResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetTiposTributos completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetTiposTributosCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposTributosCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetTiposTributos; Result is read as FETributoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposTributosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FETributoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FETributoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetTiposMonedas completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetTiposMonedasCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposMonedasCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetTiposMonedas; Result is read as MonedaResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposMonedasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MonedaResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MonedaResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetTiposIva completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetTiposIvaCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposIvaCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetTiposIva; Result is read as IvaTipoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposIvaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IvaTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IvaTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetTiposOpcional completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetTiposOpcionalCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposOpcionalCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetTiposOpcional; Result is read as this namespace's OpcionalTipoResponse,
    ''' not ccTest's type of the same name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposOpcionalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OpcionalTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpcionalTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetTiposConcepto completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetTiposConceptoCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposConceptoCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetTiposConcepto; Result is read as ConceptoTipoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposConceptoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConceptoTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConceptoTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetPtosVenta completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetPtosVentaCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetPtosVentaCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetPtosVenta; Result is read as FEPtoVentaResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetPtosVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEPtoVentaResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEPtoVentaResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetTiposCbte completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetTiposCbteCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposCbteCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetTiposCbte; Result is read as this namespace's CbteTipoResponse, whose
    ''' items carry validity dates that ccTest's CbteTipo lacks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposCbteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CbteTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CbteTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetCondicionIvaReceptor completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetCondicionIvaReceptorCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetCondicionIvaReceptorCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetCondicionIvaReceptor; Result is read as CondicionIvaReceptorResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetCondicionIvaReceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CondicionIvaReceptorResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CondicionIvaReceptorResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetTiposDoc completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetTiposDocCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposDocCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetTiposDoc; Result is read as this namespace's DocTipoResponse, whose
    ''' DocTipo.Id is an Integer, unlike the String Id in ccTest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposDocCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DocTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DocTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetTiposPaises completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetTiposPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposPaisesCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetTiposPaises; Result is read as FEPaisResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEPaisResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEPaisResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler type for the FEParamGetActividades completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEParamGetActividadesCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetActividadesCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of FEParamGetActividades; Result is read as FEActividadesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetActividadesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEActividadesResponse
            Get
                ' As with every Result here, a failed or cancelled call throws at this line
                ' instead of returning a reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEActividadesResponse)
            End Get
        End Property
    End Class
    
End Namespace
