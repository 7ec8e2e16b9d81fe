' Plain data classes that XmlSerializer converts to and from the XML exchanged with the AFIP
' export invoice (FEx) service. Each class carries the same XmlType namespace so that its elements
' line up with the service schema. Request-side classes such as ClsFEXAuthRequest and
' ClsFEX_LastCMP carry the Token, Sign and Cuit values that a caller fills in. Each list-style
' response wrapper pairs a FEXResultGet payload with a ClsFEXErr and a ClsFEXEvents. Every
' property is a bare get/set over a private backing field with no validation, and values are read
' only when the object is serialized, so they must be set before then.
Imports System.Runtime.InteropServices
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic
Imports System.Web


Namespace xAFIPTest

    '''<Resumen>
    ''' Clase de definicion de tipo de dato para la autenticacion con la AFIP
    ''' correspondiente a FACTURA DE EXPORTACION (FEx)
    ''' </Resumen>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class ClsFEXAuthRequest

        ''' <summary>
        ''' Backing value for Token, which stays Nothing until it is assigned; by default
        ''' XmlSerializer writes no element for a Nothing string, so an unset token is left out of
        ''' the request rather than sent empty.
        ''' </summary>
        Private tokenField As String

        ''' <summary>
        ''' Backing value for Sign, which behaves like the token: Nothing means no Sign element is
        ''' written, while an empty string produces an empty element.
        ''' </summary>
        Private signField As String

        ''' <summary>
        ''' Held as Long because an eleven-digit value, anything from 10000000000 up, is larger than
        ''' Integer's limit of 2147483647; as a value type it defaults to 0 and is always
        ''' serialized, even if it was never set.
        ''' </summary>
        Private cuitField As Long

        ''' <comentarios/>
        Public Property Token() As String
            Get
                ' Returns the stored string unchanged, with no trimming or decoding, so whatever
                ' was assigned or deserialized is handed back as is.
                Return Me.tokenField
            End Get
            Set(ByVal value As String)
                ' Stores the value with no format or length check, so any checking has to happen
                ' outside this class.
                Me.tokenField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set(ByVal value As String)
                Me.signField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property Cuit() As Long
            Get
                ' Reads back 0 when the Cuit element was missing from parsed XML, because a Long
                ' cannot hold Nothing.
                Return Me.cuitField
            End Get
            Set(ByVal value As Long)
                ' Any Long is accepted here, including 0 and negative numbers.
                Me.cuitField = value
            End Set
        End Property

    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class ClsFEXResponse_CheckPermiso

        ''' <summary>
        ''' Raw status text from the permission check reply; it stays Nothing when the reply has no
        ''' Status element, so callers must allow for Nothing before they compare it.
        ''' </summary>
        Private statusField As String

        ''' <comentarios/>
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set(ByVal value As String)
                ' The serializer also assigns the value through this setter when it reads a reply.
                Me.statusField = value
            End Set
        End Property
    End Class


    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class ClsFEXErr

        ''' <summary>
        ''' Integer code that defaults to 0; a reply without an ErrCode element therefore reads back
        ''' as 0 and cannot be told apart from an explicit 0.
        ''' </summary>
        Private errCodeField As Integer

        ''' <summary>
        ''' Message text that goes with ErrCode; it is Nothing when absent, so callers should guard
        ''' against Nothing before they display or concatenate it.
        ''' </summary>
        Private errMsgField As String

        ''' <comentarios/>
        Public Property ErrCode() As Integer
            Get
                ' Callers get the deserialized code directly, with no mapping to an enum or
                ' exception.
                Return Me.errCodeField
            End Get
            Set(ByVal value As Integer)
                Me.errCodeField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property ErrMsg() As String
            Get
                Return Me.errMsgField
            End Get
            Set(ByVal value As String)
                Me.errMsgField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class ClsFEXEvents

        ''' <summary>
        ''' Same defaulting as ErrCode: a missing EventCode element leaves this at 0.
        ''' </summary>
        Private eventCodeField As Integer

        ''' <summary>
        ''' Event text, kept as received; it is Nothing when the element is absent.
        ''' </summary>
        Private eventMsgField As String

        ''' <comentarios/>
        Public Property EventCode() As Integer
            Get
                Return Me.eventCodeField
            End Get
            Set(ByVal value As Integer)
                Me.eventCodeField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property EventMsg() As String
            Get
                ' Returned unchanged, so it may be Nothing even when EventCode is non-zero.
                Return Me.eventMsgField
            End Get
            Set(ByVal value As String)
                Me.eventMsgField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class FEXResponse_PtoVenta

        ''' <summary>
        ''' Result list; XmlSerializer writes one child element per item, omits the element when the
        ''' array is Nothing and writes an empty element for a zero-length array, so readers should
        ''' test for both Nothing and Length = 0 before indexing.
        ''' </summary>
        Private fEXResultGetField() As ClsFEXResponse_PtoVenta

        ''' <summary>
        ''' Error block that sits beside the results; on reading it stays Nothing unless the reply
        ''' contains a FEXErr element.
        ''' </summary>
        Private fEXErrField As ClsFEXErr

        ''' <summary>
        ''' Event block, likewise Nothing unless the reply includes one.
        ''' </summary>
        Private fEXEventsField As ClsFEXEvents

        ''' <comentarios/>
        Public Property FEXResultGet() As ClsFEXResponse_PtoVenta()
            Get
                ' Hands out the stored array itself, so a caller that changes an element also
                ' changes what this object holds.
                Return Me.fEXResultGetField
            End Get
            Set(ByVal value As ClsFEXResponse_PtoVenta())
                ' Keeps the caller's array reference rather than a copy, so later edits to that
                ' array show through this property.
                Me.fEXResultGetField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set(ByVal value As ClsFEXErr)
                Me.fEXErrField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set(ByVal value As ClsFEXEvents)
                Me.fEXEventsField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class ClsFEXResponse_LastID

        ''' <summary>
        ''' Identifier as Long, defaulting to 0, so a reply without an Id element looks like an Id
        ''' of 0.
        ''' </summary>
        Private idField As Long

        ''' <comentarios/>
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set(ByVal value As Long)
                Me.idField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class ClsFEXResponse_Ctz

        ''' <summary>
        ''' Stored as Double, so decimal rates are binary approximations: 0.1 is not held exactly,
        ''' and sums or products of rates can differ in the last digits from decimal arithmetic.
        ''' </summary>
        Private mon_ctzField As Double

        ''' <summary>
        ''' Date kept as plain text with no parsing, so its format is whatever the XML holds, and
        ''' callers must parse it themselves.
        ''' </summary>
        Private mon_fechaField As String

        ''' <comentarios/>
        Public Property Mon_ctz() As Double
            Get
                Return Me.mon_ctzField
            End Get
            Set(ByVal value As Double)
                ' Accepts any Double, including 0, negative values and NaN, with no range check.
                Me.mon_ctzField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property Mon_fecha() As String
            Get
                Return Me.mon_fechaField
            End Get
            Set(ByVal value As String)
                Me.mon_fechaField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class FEXResponse_Ctz
        ''' <summary>
        ''' Unlike the list wrappers, this holds a single ClsFEXResponse_Ctz rather than an array,
        ''' so there is no item loop, only a Nothing check.
        ''' </summary>
        Private fEXResultGetField As ClsFEXResponse_Ctz
        ''' <summary>
        ''' Error block for the rate query, Nothing when the reply has none.
        ''' </summary>
        Private fEXErrField As ClsFEXErr
        ''' <summary>
        ''' Event block for the rate query, Nothing when the reply has none.
        ''' </summary>
        Private fEXEventsField As ClsFEXEvents

        ''' <comentarios/>
        Public Property FEXResultGet() As ClsFEXResponse_Ctz
            Get
                Return Me.fEXResultGetField
            End Get
            Set(value As ClsFEXResponse_Ctz)
                ' Stores the reference directly; the same ClsFEXResponse_Ctz instance is shared
                ' with whoever passed it in.
                Me.fEXResultGetField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set(ByVal value As ClsFEXErr)
                Me.fEXErrField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set(ByVal value As ClsFEXEvents)
                Me.fEXEventsField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class DummyResponse

        ''' <summary>
        ''' Text for the application server entry, Nothing when the element is absent.
        ''' </summary>
        Private appServerField As String

        ''' <summary>
        ''' Text for the database server entry, with the same Nothing behavior.
        ''' </summary>
        Private dbServerField As String

        ''' <summary>
        ''' Text for the authentication server entry, with the same Nothing behavior.
        ''' </summary>
        Private authServerField As String

        ''' <comentarios/>
        Public Property AppServer() As String
            Get
                ' The string is returned exactly as received; no interpretation of its value
                ' happens in this class.
                Return Me.appServerField
            End Get
            Set(ByVal value As String)
                Me.appServerField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property DbServer() As String
            Get
                Return Me.dbServerField
            End Get
            Set(ByVal value As String)
                Me.dbServerField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property AuthServer() As String
            Get
                Return Me.authServerField
            End Get
            Set(ByVal value As String)
                Me.authServerField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class ClsFEX_LastCMP_Response

        ''' <summary>
        ''' Number held as Long, defaulting to 0 when the reply carries no Cbte_nro element.
        ''' </summary>
        Private cbte_nroField As Long

        ''' <summary>
        ''' Date as raw text, left unparsed, just like Mon_fecha.
        ''' </summary>
        Private cbte_fechaField As String

        ''' <comentarios/>
        Public Property Cbte_nro() As Long
            Get
                Return Me.cbte_nroField
            End Get
            Set(ByVal value As Long)
                ' Any Long is stored as given, with no check that it is positive or in sequence.
                Me.cbte_nroField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property Cbte_fecha() As String
            Get
                Return Me.cbte_fechaField
            End Get
            Set(ByVal value As String)
                Me.cbte_fechaField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class ClsFEX_LastCMP

        ''' <summary>
        ''' Same Token shape as in ClsFEXAuthRequest, but kept as a separate field here, so one
        ''' class's value is not shared with the other.
        ''' </summary>
        Private tokenField As String

        Private signField As String

        ''' <summary>
        ''' Long for the same reason as in ClsFEXAuthRequest, since eleven-digit values overflow
        ''' Integer.
        ''' </summary>
        Private cuitField As Long

        ''' <summary>
        ''' Short limits this to the range -32768 to 32767; assigning a larger Integer such as 40000
        ''' through a VB conversion throws OverflowException before the setter runs.
        ''' </summary>
        Private pto_ventaField As Short

        ''' <summary>
        ''' Also a Short, with the same -32768 to 32767 range, and it defaults to 0 when never set,
        ''' in which case 0 is what gets serialized.
        ''' </summary>
        Private tipo_cbteField As Short

        ''' <comentarios/>
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set(ByVal value As String)
                Me.tokenField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set(ByVal value As String)
                Me.signField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set(ByVal value As Long)
                Me.cuitField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property Pto_venta() As Short
            Get
                Return Me.pto_ventaField
            End Get
            Set(ByVal value As Short)
                ' Stores the Short as given, with no check that it is positive.
                Me.pto_ventaField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property Tipo_cbte() As Short
            Get
                Return Me.tipo_cbteField
            End Get
            Set(ByVal value As Short)
                Me.tipo_cbteField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class FEXResponse_Mon

        ''' <summary>
        ''' Currency list; handle it like the other array payloads, since a missing element leaves
        ''' it Nothing and an empty element gives a zero-length array.
        ''' </summary>
        Private fEXResultGetField() As ClsFEXResponse_Mon

        ''' <summary>
        ''' Error block for the currency query, which stays Nothing unless the reply carries one.
        ''' </summary>
        Private fEXErrField As ClsFEXErr

        Private fEXEventsField As ClsFEXEvents

        ''' <comentarios/>
        Public Property FEXResultGet() As ClsFEXResponse_Mon()
            Get
                Return Me.fEXResultGetField
            End Get
            Set(ByVal value As ClsFEXResponse_Mon())
                ' Keeps the array reference that is passed in, without copying it.
                Me.fEXResultGetField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set(ByVal value As ClsFEXErr)
                Me.fEXErrField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set(ByVal value As ClsFEXEvents)
                Me.fEXEventsField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class FEXResponse_DST_pais

        ''' <summary>
        ''' Destination-country list, serialized as one child element per array item.
        ''' </summary>
        Private fEXResultGetField() As ClsFEXResponse_DST_pais

        ''' <summary>
        ''' Error block for the destination-country query.
        ''' </summary>
        Private fEXErrField As ClsFEXErr

        Private fEXEventsField As ClsFEXEvents

        ''' <comentarios/>
        Public Property FEXResultGet() As ClsFEXResponse_DST_pais()
            Get
                Return Me.fEXResultGetField
            End Get
            Set(ByVal value As ClsFEXResponse_DST_pais())
                ' Replaces the stored array reference; the previous array is not touched.
                Me.fEXResultGetField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set(ByVal value As ClsFEXErr)
                Me.fEXErrField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set(ByVal value As ClsFEXEvents)
                Me.fEXEventsField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class FEXResponse_Idi

        ''' <summary>
        ''' Language list, which follows the same Nothing versus empty-array rules as the other
        ''' result arrays.
        ''' </summary>
        Private fEXResultGetField() As ClsFEXResponse_Idi

        ''' <summary>
        ''' Error block for the language query.
        ''' </summary>
        Private fEXErrField As ClsFEXErr

        Private fEXEventsField As ClsFEXEvents

        ''' <comentarios/>
        Public Property FEXResultGet() As ClsFEXResponse_Idi()
            Get
                Return Me.fEXResultGetField
            End Get
            Set(ByVal value As ClsFEXResponse_Idi())
                Me.fEXResultGetField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set(ByVal value As ClsFEXErr)
                Me.fEXErrField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set(ByVal value As ClsFEXEvents)
                Me.fEXEventsField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class FEXResponse_Tex

        ''' <summary>
        ''' Incoterm-style list typed as ClsFEXResponse_Tex, serialized one child element per item.
        ''' </summary>
        Private fEXResultGetField() As ClsFEXResponse_Tex

        ''' <summary>
        ''' Error block for this list query.
        ''' </summary>
        Private fEXErrField As ClsFEXErr

        Private fEXEventsField As ClsFEXEvents

        ''' <comentarios/>
        Public Property FEXResultGet() As ClsFEXResponse_Tex()
            Get
                Return Me.fEXResultGetField
            End Get
            Set(ByVal value As ClsFEXResponse_Tex())
                Me.fEXResultGetField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set(ByVal value As ClsFEXErr)
                Me.fEXErrField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set(ByVal value As ClsFEXEvents)
                Me.fEXEventsField = value
            End Set
        End Property
    End Class

    ''' <comentarios/>
    <System.Serializable()> _
    <System.Diagnostics.DebuggerStepThrough()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")> _
    Public Class FEXResponse_Tipo_Cbte

        ''' <summary>
        ''' Voucher-type list, with the same array handling as the other wrappers.
        ''' </summary>
        Private fEXResultGetField() As ClsFEXResponse_Tipo_Cbte

        ''' <summary>
        ''' Error block for the voucher-type query, which may be set even when FEXResultGet is
        ''' Nothing.
        ''' </summary>
        Private fEXErrField As ClsFEXErr

        ''' <summary>
        ''' Event block for the voucher-type query.
        ''' </summary>
        Private fEXEventsField As ClsFEXEvents

        ''' <comentarios/>
        Public Property FEXResultGet() As ClsFEXResponse_Tipo_Cbte()
            Get
                Return Me.fEXResultGetField
            End Get
            Set(ByVal value As ClsFEXResponse_Tipo_Cbte())
                Me.fEXResultGetField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set(ByVal value As ClsFEXErr)
                Me.fEXErrField = value
            End Set
        End Property

        ''' <comentarios/>
        Public Property FEXEvents() As ClsFEXEvents
            Get
                ' Returns the stored event object itself, not a copy.
                Return Me.fEXEventsField
            End Get
            Set(ByVal value As ClsFEXEvents)
                Me.fEXEventsField = value
            End Set
        End Property
    End Class
End Namespace
