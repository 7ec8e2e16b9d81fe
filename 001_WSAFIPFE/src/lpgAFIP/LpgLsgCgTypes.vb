' Types of the grain settlement service (wslpg) that LpgService and Factura's lpg/lsg/cg methods
' use and no other file of this folder declares, written from those callers: members, types and
' arrays as they use them, in the service's XML namespace like the files beside them.
Option Strict Off
Option Explicit On

Namespace lpgAFIP
    
    ''' <summary>
    ''' Credentials sent as the auth element of every LpgService call: the access ticket's token and
    ''' sign, and the CUIT the call is made for.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAuthType
        
        ''' <summary>
        ''' The access ticket's token, written as an unqualified token element inside auth. A token
        ''' left as Nothing produces no token element at all, so the auth element goes out without
        ''' it.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' The sign travels beside token and comes from the same access ticket, so both must be set
        ''' together from one ticket. As with token, a Nothing value leaves the sign element out.
        ''' </summary>
        Private signField As String
        
        ''' <summary>
        ''' This CUIT has no Specified flag, so it is always written, and an instance whose cuit was
        ''' never set sends 0. A Long holds any 11-digit number, since its maximum is about 9.2 ×
        ''' 10^18.
        ''' </summary>
        Private cuitField As Long
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                ' No check is made on assignment: an empty or stale token is stored as given, and
                ' only the service's reply shows the problem.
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
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One perception line of liquidacionAutorizar, sent as a percepcion item under percepciones.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgPercepcionType
        
        ''' <summary>
        ''' The text of the perception line. Nothing omits the descripcion element, and an empty
        ''' string writes an empty one.
        ''' </summary>
        Private descripcionField As String
        
        ''' <summary>
        ''' The amount is a Decimal with no Specified flag, so it is always sent, as 0 when unset.
        ''' The XmlSerializer formats it with the invariant culture, so 1500.25 goes out as
        ''' "1500.25" even where the machine's regional settings use a decimal comma.
        ''' </summary>
        Private importeFinalField As Decimal
        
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeFinal() As Decimal
            Get
                ' The getter returns the stored Decimal unchanged: no rounding happens here, and
                ' any digits the caller kept reach the XML.
                Return Me.importeFinalField
            End Get
            Set
                Me.importeFinalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Secondary settlement sent by lsgAutorizar as liqSecundariaBase. Each ...Specified flag decides
    ''' whether the value before it is written; deduccion and percepcion are repeated elements.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LsgLiqBaseType
        
        ''' <summary>
        ''' The emission point and order number are Long fields without flags, so both are always
        ''' written and default to 0 when the caller skips them.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' The element is declared as an xs:integer, but the value is kept as a String, so digits
        ''' are sent exactly as the caller formats them, leading zeros included. Nothing leaves the
        ''' numeroContrato element out.
        ''' </summary>
        Private numeroContratoField As String
        
        ''' <summary>
        ''' The buyer's and seller's CUIT and gross-income numbers are all plain Longs with no
        ''' flags, so every one of them is written, as 0 when unset.
        ''' </summary>
        Private cuitCompradorField As Long
        
        Private nroIngBrutoCompradorField As Long
        
        Private cuitVendedorField As Long
        
        Private nroIngBrutoVendedorField As Long
        
        ''' <summary>
        ''' The seller's activity number is also always written, with 0 when not assigned.
        ''' </summary>
        Private nroActVendedorField As Long
        
        ''' <summary>
        ''' The serializer writes this value only while actuaCorredorSpecified is True. With the
        ''' flag False, no actuaCorredor element is sent, whatever the enum holds.
        ''' </summary>
        Private actuaCorredorField As LpgSiNoType
        
        ''' <summary>
        ''' Backing flag for actuaCorredorSpecified. It starts as False, so a new instance omits
        ''' actuaCorredor until the caller sets the flag to True.
        ''' </summary>
        Private actuaCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike actuaCorredor, liquidaCorredor has no Specified flag, so it is always written.
        ''' When the caller never assigns it, it goes out as the enum's zero value, even if
        ''' actuaCorredor is omitted.
        ''' </summary>
        Private liquidaCorredorField As LpgSiNoType
        
        ''' <summary>
        ''' Setting cuitCorredor alone sends nothing. For example, cuitCorredor = 30000000000 with
        ''' cuitCorredorSpecified still False produces no cuitCorredor element, and the value only
        ''' reaches the XML once the flag is True.
        ''' </summary>
        Private cuitCorredorField As Long
        
        ''' <summary>
        ''' Defaults to False, so the broker's CUIT stays out of the request unless a caller opts
        ''' in.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' The broker's gross-income number follows the same rule as cuitCorredor: it is written
        ''' only while nroIngBrutoCorredorSpecified is True.
        ''' </summary>
        Private nroIngBrutoCorredorField As Long
        
        ''' <summary>
        ''' Kept separate from cuitCorredorFieldSpecified, so the broker's CUIT can be sent without
        ''' the gross-income number, or the other way round.
        ''' </summary>
        Private nroIngBrutoCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Grain code and main campaign are always written, as 0 when unset, because neither has a
        ''' Specified flag.
        ''' </summary>
        Private codGranoField As Long
        
        Private campaniaPPalField As Long
        
        ''' <summary>
        ''' The tonnage is an invariant-culture Decimal, so 25.5 tons goes out as "25.5". It is
        ''' always present, and 0 when unset.
        ''' </summary>
        Private cantidadTnField As Decimal
        
        ''' <summary>
        ''' DataType "date" writes only the calendar date as year-month-day and drops the time of
        ''' day. Because there is no Specified flag, an unset value goes out as the minimum Date
        ''' rather than being omitted.
        ''' </summary>
        Private fechaPrecioOperacionField As Date
        
        ''' <summary>
        ''' The port code is always written. The port's locality text that follows is omitted when
        ''' it is Nothing.
        ''' </summary>
        Private codPuertoField As Long
        
        Private desPuertoLocalidadField As String
        
        ''' <summary>
        ''' Both prices are Decimals with no flags, so each is always written, as 0 when unset, in
        ''' invariant-culture form.
        ''' </summary>
        Private precioRefTnField As Decimal
        
        Private precioOperacionField As Decimal
        
        ''' <summary>
        ''' The VAT rate is written only while alicIvaOperacionSpecified is True. A rate of 0 with
        ''' the flag True writes "0", which the service sees differently from a rate that is absent.
        ''' </summary>
        Private alicIvaOperacionField As Decimal
        
        ''' <summary>
        ''' Starts False, so the rate stays out of the request until a caller sets the flag.
        ''' </summary>
        Private alicIvaOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Short, so only values from -32768 to 32767 can be stored. It is always written, as 0
        ''' when unset.
        ''' </summary>
        Private codProvinciaField As Short
        
        Private codLocalidadField As Long
        
        ''' <summary>
        ''' Written as repeated deduccion elements placed directly under liqSecundariaBase, with no
        ''' wrapper element. A Nothing array or an empty array writes no deduccion element.
        ''' </summary>
        Private deduccionField() As LsgDeduccionType
        
        ''' <summary>
        ''' Perceptions follow the same pattern as deduccion: one percepcion element per array item,
        ''' with no wrapper, and none at all for Nothing or an empty array.
        ''' </summary>
        Private percepcionField() As LsgPercepcionType
        
        ''' <summary>
        ''' Unlike deduccion and percepcion, these items are wrapped. Each one is written as an
        ''' opcional element inside a single opcionales element. Nothing omits the wrapper entirely,
        ''' while an empty array writes an empty opcionales element.
        ''' </summary>
        Private opcionalesField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Free text sent last. Nothing omits the element.
        ''' </summary>
        Private datosAdicionalesField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property numeroContrato() As String
            Get
                Return Me.numeroContratoField
            End Get
            Set
                Me.numeroContratoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitComprador() As Long
            Get
                Return Me.cuitCompradorField
            End Get
            Set
                Me.cuitCompradorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoComprador() As Long
            Get
                Return Me.nroIngBrutoCompradorField
            End Get
            Set
                Me.nroIngBrutoCompradorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitVendedor() As Long
            Get
                Return Me.cuitVendedorField
            End Get
            Set
                Me.cuitVendedorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoVendedor() As Long
            Get
                Return Me.nroIngBrutoVendedorField
            End Get
            Set
                Me.nroIngBrutoVendedorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroActVendedor() As Long
            Get
                Return Me.nroActVendedorField
            End Get
            Set
                Me.nroActVendedorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actuaCorredor() As LpgSiNoType
            Get
                Return Me.actuaCorredorField
            End Get
            Set
                Me.actuaCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property actuaCorredorSpecified() As Boolean
            Get
                Return Me.actuaCorredorFieldSpecified
            End Get
            Set
                Me.actuaCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidaCorredor() As LpgSiNoType
            Get
                Return Me.liquidaCorredorField
            End Get
            Set
                Me.liquidaCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCorredor() As Long
            Get
                Return Me.cuitCorredorField
            End Get
            Set
                Me.cuitCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCorredorSpecified() As Boolean
            Get
                Return Me.cuitCorredorFieldSpecified
            End Get
            Set
                Me.cuitCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoCorredor() As Long
            Get
                Return Me.nroIngBrutoCorredorField
            End Get
            Set
                Me.nroIngBrutoCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroIngBrutoCorredorSpecified() As Boolean
            Get
                Return Me.nroIngBrutoCorredorFieldSpecified
            End Get
            Set
                Me.nroIngBrutoCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGrano() As Long
            Get
                Return Me.codGranoField
            End Get
            Set
                Me.codGranoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property campaniaPPal() As Long
            Get
                Return Me.campaniaPPalField
            End Get
            Set
                Me.campaniaPPalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadTn() As Decimal
            Get
                Return Me.cantidadTnField
            End Get
            Set
                Me.cantidadTnField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaPrecioOperacion() As Date
            Get
                Return Me.fechaPrecioOperacionField
            End Get
            Set
                Me.fechaPrecioOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPuerto() As Long
            Get
                Return Me.codPuertoField
            End Get
            Set
                Me.codPuertoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property desPuertoLocalidad() As String
            Get
                Return Me.desPuertoLocalidadField
            End Get
            Set
                Me.desPuertoLocalidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioRefTn() As Decimal
            Get
                Return Me.precioRefTnField
            End Get
            Set
                Me.precioRefTnField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioOperacion() As Decimal
            Get
                Return Me.precioOperacionField
            End Get
            Set
                Me.precioOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicIvaOperacion() As Decimal
            Get
                Return Me.alicIvaOperacionField
            End Get
            Set
                Me.alicIvaOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicIvaOperacionSpecified() As Boolean
            Get
                Return Me.alicIvaOperacionFieldSpecified
            End Get
            Set
                Me.alicIvaOperacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvincia() As Short
            Get
                Return Me.codProvinciaField
            End Get
            Set
                Me.codProvinciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidad() As Long
            Get
                Return Me.codLocalidadField
            End Get
            Set
                Me.codLocalidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property deduccion() As LsgDeduccionType()
            Get
                ' The getter returns the stored array itself, not a copy. Changing its items after
                ' assignment therefore changes what lsgAutorizar will serialize.
                Return Me.deduccionField
            End Get
            Set
                Me.deduccionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("percepcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property percepcion() As LsgPercepcionType()
            Get
                Return Me.percepcionField
            End Get
            Set
                Me.percepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("opcional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property opcionales() As LpgCodigoDescripcionType()
            Get
                ' The same array that was assigned is returned, so items added to it by index
                ' before the call are included in the request.
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of lsgAutorizar (oReturn). autorizacion is Nothing when the settlement was not authorized;
    ''' the error lists are Nothing when the reply carries none.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LsgReturnType
        
        ''' <summary>
        ''' When the reply has no autorizacion element, this stays Nothing. Callers must test it
        ''' before reading totals or other authorization data.
        ''' </summary>
        Private autorizacionField As LsgResp2Type
        
        ''' <summary>
        ''' Both error lists use the item name "error" but different wrapper elements, errores and
        ''' erroresFormato, so each array fills only from its own wrapper.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Formatting errors come in their own wrapper. If the reply carries no erroresFormato
        ''' element, the field remains Nothing.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property autorizacion() As LsgResp2Type
            Get
                Return Me.autorizacionField
            End Get
            Set
                Me.autorizacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Totals of the authorized secondary settlement, beside the authorization data declared with this
    ''' class in the other file. Each total is read only when its Specified flag is True.
    ''' </summary>
    Partial Public Class LsgResp2Type
        
        ''' <summary>
        ''' When reading a reply, the serializer sets totalDeduccionesSpecified to True only if the
        ''' element was present. A missing total and a total of 0 both read as 0, and only the flag
        ''' tells them apart.
        ''' </summary>
        Private totalDeduccionesField As Decimal
        
        ''' <summary>
        ''' Starts False and stays False when the reply carries no totalDeducciones element, so
        ''' callers should check it before trusting totalDeducciones.
        ''' </summary>
        Private totalDeduccionesFieldSpecified As Boolean
        
        ''' <summary>
        ''' The perception total follows the same flag pattern as the deduction total. Read 0 with
        ''' the flag False as "not sent", not as an amount of zero.
        ''' </summary>
        Private totalPercepcionesField As Decimal
        
        ''' <summary>
        ''' Set to True by the serializer only when totalPercepciones appears in the reply.
        ''' </summary>
        Private totalPercepcionesFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalDeducciones() As Decimal
            Get
                Return Me.totalDeduccionesField
            End Get
            Set
                Me.totalDeduccionesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalDeduccionesSpecified() As Boolean
            Get
                Return Me.totalDeduccionesFieldSpecified
            End Get
            Set
                Me.totalDeduccionesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPercepciones() As Decimal
            Get
                Return Me.totalPercepcionesField
            End Get
            Set
                Me.totalPercepcionesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPercepcionesSpecified() As Boolean
            Get
                Return Me.totalPercepcionesFieldSpecified
            End Get
            Set
                Me.totalPercepcionesFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' An adjustment as the service returns it (ajusteUnificado, ajusteContrato): its identifiers, the
    ''' credit and debit sides and the unified totals. coe and coeAjustado are read only when their
    ''' Specified flag is True.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteUnificadoRespType
        
        ''' <summary>
        ''' The emission point and order number have no flags, so each always receives a value.
        ''' Elements missing from the reply leave them at 0.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' The xs:integer is kept as a String, so the contract number is returned as the digit text
        ''' the service sent, and is Nothing when the element is absent.
        ''' </summary>
        Private nroContratoField As String
        
        ''' <summary>
        ''' The operation type code is kept as text, with no mapping to a numeric or enum value.
        ''' </summary>
        Private codTipoOperacionField As String
        
        ''' <summary>
        ''' The COE of the settlement being adjusted. It is meaningful only when
        ''' coeAjustadoSpecified is True, since otherwise it holds 0 by default.
        ''' </summary>
        Private coeAjustadoField As Long
        
        ''' <summary>
        ''' Set to True by the serializer only when the reply contains coeAjustado.
        ''' </summary>
        Private coeAjustadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The adjustment's own COE. It is read only under coeSpecified, because a reply without it
        ''' would otherwise look like COE 0.
        ''' </summary>
        Private coeField As Long
        
        ''' <summary>
        ''' Set to True during deserialization only when the reply carries a coe element.
        ''' </summary>
        Private coeFieldSpecified As Boolean
        
        ''' <summary>
        ''' The credit side of the adjustment, left as Nothing when the reply omits ajusteCredito.
        ''' Test it before reading its members.
        ''' </summary>
        Private ajusteCreditoField As LpgAjusteCreditoRespType
        
        ''' <summary>
        ''' The debit side, which is also Nothing when absent. A reply may carry either side, both,
        ''' or neither.
        ''' </summary>
        Private ajusteDebitoField As LpgAjusteDebitoRespType
        
        ''' <summary>
        ''' The unified totals object, left as Nothing when the reply carries no totalesUnificados
        ''' element.
        ''' </summary>
        Private totalesUnificadosField As LpgTotalesUnifcadosType
        
        ''' <summary>
        ''' The adjustment's state, kept as the raw text from the reply, and Nothing when absent.
        ''' </summary>
        Private estadoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property nroContrato() As String
            Get
                Return Me.nroContratoField
            End Get
            Set
                Me.nroContratoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoOperacion() As String
            Get
                Return Me.codTipoOperacionField
            End Get
            Set
                Me.codTipoOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coeAjustado() As Long
            Get
                Return Me.coeAjustadoField
            End Get
            Set
                Me.coeAjustadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property coeAjustadoSpecified() As Boolean
            Get
                Return Me.coeAjustadoFieldSpecified
            End Get
            Set
                Me.coeAjustadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coe() As Long
            Get
                Return Me.coeField
            End Get
            Set
                Me.coeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property coeSpecified() As Boolean
            Get
                Return Me.coeFieldSpecified
            End Get
            Set
                Me.coeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteCredito() As LpgAjusteCreditoRespType
            Get
                Return Me.ajusteCreditoField
            End Get
            Set
                Me.ajusteCreditoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteDebito() As LpgAjusteDebitoRespType
            Get
                Return Me.ajusteDebitoField
            End Get
            Set
                Me.ajusteDebitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalesUnificados() As LpgTotalesUnifcadosType
            Get
                Return Me.totalesUnificadosField
            End Get
            Set
                Me.totalesUnificadosField = value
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
    End Class
    
    ''' <summary>
    ''' Reply of the adjustment queries (ajusteXCoeConsultar, ajusteXNroOrdenConsultar,
    ''' ajustePorContratoConsultar). pdf holds the decoded document when one was asked for.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteConsReturnType
        
        ''' <summary>
        ''' Filled from the reply's ajusteUnificado element. It stays Nothing when the query returns
        ''' only errors.
        ''' </summary>
        Private ajusteUnificadoField As LpgAjusteUnificadoRespType
        
        ''' <summary>
        ''' The base64Binary text is decoded into raw bytes while reading. Four characters carry
        ''' three bytes, so a 3000-byte document arrives as 4000 characters. The field is Nothing
        ''' when no pdf element is returned.
        ''' </summary>
        Private pdfField() As Byte
        
        ''' <summary>
        ''' Service errors arrive as error items under errores, and the field is Nothing when that
        ''' wrapper is absent.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Formatting errors have their own wrapper, so they never mix with the errores list.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteUnificado() As LpgAjusteUnificadoRespType
            Get
                Return Me.ajusteUnificadoField
            End Get
            Set
                Me.ajusteUnificadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property pdf() As Byte()
            Get
                Return Me.pdfField
            End Get
            Set
                Me.pdfField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of liquidacionPorContratoConsultar and lsgConsultarXContrato: the COE of every settlement
    ''' tied to the contract, as coe items under coeRelacionados.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgLiqPorContratoConsReturnType
        
        ''' <summary>
        ''' Each coe item is parsed into a Long. If the reply has no coeRelacionados element, the
        ''' array stays Nothing, so callers must test it before looping over it.
        ''' </summary>
        Private coeRelacionadosField() As Long
        
        ''' <summary>
        ''' Errors come as error items under errores, and the field is Nothing when none are sent.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Formatting errors are kept apart from errores under their own wrapper, and the field is
        ''' Nothing when absent.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("coe", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property coeRelacionados() As Long()
            Get
                ' The getter returns the array exactly as deserialized, in the order the coe items
                ' appeared in the reply.
                Return Me.coeRelacionadosField
            End Get
            Set
                Me.coeRelacionadosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
    End Class
    
End Namespace
