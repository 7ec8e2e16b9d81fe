' Keeps the state of a COM-visible client for several web services: per-group transaction arrays,
' error lists, page counts and result flags, plus the last response object from each service
' proxy. Groups are told apart by prefix (pq, a and s), and each has its own error array that is
' sized through a count property and read back through code and description properties. Callers
' pick the current entry with the shared IndiceItem, and for pq substances also with
' iSubIndiceitem, then read or write fields through properties that go straight to that array
' slot. The tls property changes the process-wide security protocol, so it belongs before any
' service call.
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Imports System.Security.Cryptography.X509Certificates
Imports System.Net
Imports WSAFIPFEC
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.Web.Script.Serialization

<ComClass(pami.ClassId, pami.InterfaceId, pami.EventsId)>
Partial Public Class pami
    ''' <summary>
    ''' The ComClass attribute on the class takes these three constants as its COM class, interface
    ''' and events identifiers. COM clients registered against the component depend on them, so
    ''' changing any of them breaks those registrations.
    ''' </summary>
    Public Const ClassId As String = "4ee94f40-ab81-4f04-bd1b-321d6fdd64ce"
    Public Const InterfaceId As String = "c3b304bb-e156-4e75-afc7-4f4bf50ceb6c"
    Public Const EventsId As String = "76eb227f-86fd-4fb9-b957-ba8ae3a720d2"
    ''' <summary>
    ''' Returns the address held in My.Settings rather than a literal string. Because the property
    ''' is Shared, every instance sees the same value.
    ''' </summary>
    Friend Shared ReadOnly Property amtDireccionServicioTest As String
        Get
            Return My.Settings.WSAFIPFE_panmatTest_WebService
        End Get
    End Property
    ''' <summary>
    ''' Each permission constant is a single power of two. PermisoWSREPE, PermisoWSSENASA and
    ''' PermisoWSSENASA2 share the value 128, so any code that compares only the number cannot tell
    ''' these three apart.
    ''' </summary>
    Friend Const PermisoWSREPE As Integer = 128
    Friend Const PermisoWSSENASA As Integer = 128
    Friend Const PermisoWSVSENASA As Integer = 256
    Friend Const PermisoWSANMAT As Integer = 32768
    Friend Const PermisoWSPANMAT As Integer = 8
    Friend Const amtNombreServicio As String = "anmat"
    Friend Const PermisoWSSENASA2 As Integer = 128

    Private oLicencia As Factura.SClicencia
    Private oLicenciaJava As Factura.SCLicenciaJava
    Private strUsuario As String
    Private strPassword As String
    ''' <summary>
    ''' Last responses from the panmatTest proxy, one field per operation. The next three groups
    ''' mirror this for panmat, anmatTest and anmat, so test and production results are held in
    ''' separate fields.
    ''' </summary>
    Friend atRespuestaCatalogoByGLN As panmatTest.getCatalogoElectronicoByGLNResponse
    Friend atRespuestaCatalogoByGTIN As panmatTest.getCatalogoElectronicoByGTINResponse
    Friend atRespuestaMedico As panmatTest.getMedicoResponse
    Friend atRespuestaTransacciones As panmatTest.getTransaccionesWSResponse

    Friend apRespuestaCatalogoByGLN As panmat.getCatalogoElectronicoByGLNResponse
    Friend apRespuestaCatalogoByGTIN As panmat.getCatalogoElectronicoByGTINResponse
    Friend apRespuestaMedico As panmat.getMedicoResponse
    Friend apRespuestaTransacciones As panmat.getTransaccionesWSResponse

    Friend aatRespuestaCatalogoByGLN As anmatTest.getCatalogoElectronicoByGLNResponse
    Friend aatRespuestaCatalogoByGTIN As anmatTest.getCatalogoElectronicoByGTINResponse
    Friend aatRespuestaConsultaStock As anmatTest.getConsultaStockResponse
    Friend aatRespuestaTransacciones As anmatTest.getTransaccionesWSResponse

    Friend aaRespuestaCatalogoByGLN As anmat.getCatalogoElectronicoByGLNResponse
    ''' <summary>
    ''' Unlike the rest of its group, this field is Public, so it is part of the COM-visible
    ''' surface. The Friend fields around it are reachable only inside the assembly.
    ''' </summary>
    Public aaRespuestaCatalogoByGTIN As anmat.getCatalogoElectronicoByGTINResponse
    Friend aaRespuestaConsultaStock As anmat.getConsultaStockResponse
    Friend aaRespuestaTransacciones As anmat.getTransaccionesWSResponse

    Private strUltimoMensajeError As String
    Private iUltimoNumeroError As Integer
    Private iModo As Integer
    ''' <summary>
    ''' Proxy connection settings kept as separate fields. strProxyPort is an Int32 despite its str
    ''' prefix.
    ''' </summary>
    Private strProxyUserName As String
    Private strProxyUserPassword As String
    Private strProxyDomain As String
    Private strProxyHost As String
    Private strProxyPort As Int32
    ''' <summary>
    ''' Per-group results. The pq fields back the pqRespuesta properties, the a fields back the
    ''' aRespuesta ones, and the s fields back the sRespuesta ones.
    ''' </summary>
    Private strpqRespuestaCodigoTransaccion As String
    Private ipqRespuestaResultado As Boolean
    Private straRespuestaCodigoTransaccion As String

    Private isRespuestaResultado As Boolean
    Private strsRespuestaCodigoTransaccion As String

    ''' <summary>
    ''' Page counts for each group, exposed read-only through pqCantPaginas, aCantPaginas and
    ''' sCantPaginas.
    ''' </summary>
    Private iaCantPaginas As Integer
    Private ipqCantPaginas As Integer
    Private isCantPaginas As Integer

    ''' <summary>
    ''' Error flags; only the a and pq groups have one.
    ''' </summary>
    Private iaHayError As Boolean
    Private ipqHayError As Boolean

    Private straid_transac_asociada As String
    Private iaRespuestaResultado As Boolean
    Private strArchivoXMLRecibido As String
    Private strArchivoXMLEnviado As String
    Private strArchivoXMLError As String
    Private strArchivoError As String
    ''' <summary>
    ''' Backing index for the current item. The properties below always go through IndiceItem rather
    ''' than reading this field directly.
    ''' </summary>
    Private iIndiceItem As Integer
    Private itimeout As Integer

    ''' <summary>
    ''' Second-level index into the sustancias array of the current pq transaction. The pqsustancia
    ''' properties read it directly, with no range check.
    ''' </summary>
    Private iSubIndiceitem As Integer
    Private iTransaccionItemCantidad As Integer
    Private iaTransaccionItemCantidad As Integer


    ''' <summary>
    ''' Transaction arrays for the pq and a groups. Each per-item property below indexes one of them
    ''' by IndiceItem, so an entry only exists once its array has been sized to cover that index.
    ''' </summary>
    Private apqTransacciones() As pqTransaccion
    Private aaTransacciones() As aTransaccion
    Private isversion As Integer
    ''' <summary>
    ''' Public fields exposed directly rather than through properties, so callers read or replace
    ''' the whole object in one step.
    ''' </summary>
    Public xSenasa2022 As senasa2022
    Public xSenasaRespuesta2022 As senasarespuesta2022

    Private isTransaccionItemCantidad As Integer
    ''' <summary>
    ''' The s group's transaction array, kept alongside its item count in the field above.
    ''' </summary>
    Private asTransacciones() As sTransaccion

#Region "Proiedades"

    ''' <summary>
    ''' Stores the choice and applies it at once to ServicePointManager.SecurityProtocol. That
    ''' setting is process-wide: it affects later HTTPS connections made anywhere in the AppDomain,
    ''' not only those of this instance, so set it before the first service call. Values other than
    ''' 0, 1, 11, 12 and 13 are stored but leave the protocol as it was, so the getter can report a
    ''' value that was never applied.
    ''' </summary>
    Property tls As Integer
        Get
            Return Me.iTLS
        End Get

        Set(ByVal value As Integer)
            Me.iTLS = value
            Select Case Me.iTLS
                Case 0
                    ' 0 hands the protocol choice back to the operating system instead of pinning
                    ' a version.
                    System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault
                Case 1
                    System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls
                Case 11
                    System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11
                Case 12
                    System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                Case 13
                    ' This case casts a raw number rather than naming an enum member. The value
                    ' passes through to ServicePointManager unchecked.
                    System.Net.ServicePointManager.SecurityProtocol = CType(12288, SecurityProtocolType)
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Error list for the pq group. Its size is set through pqErrorItemCantidad, and its entries
    ''' are read through the pqError properties.
    ''' </summary>
    Private ipqErrorItemCantidad As Integer
    Private apqErrores() As pqError
    ''' <summary>
    ''' Setting the count reallocates apqErrores to exactly that many slots with ReDim and no
    ''' Preserve, so any errors already stored are discarded. Set the count first, then fill the
    ''' slots. A count of 0 gives ReDim(-1), which is an empty array; a count below 0 makes ReDim
    ''' throw.
    ''' </summary>
    Property pqErrorItemCantidad As Integer
        Get
            Return Me.ipqErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            Me.ipqErrorItemCantidad = value
            ReDim Me.apqErrores(value - 1)
        End Set
    End Property

    Private iaErrorItemCantidad As Integer
    Private aaErrores() As aError
    ''' <summary>
    ''' Follows the same reallocation rule as pqErrorItemCantidad, applied to aaErrores. Re-setting
    ''' the count, even to the same number, wipes the stored a-group errors.
    ''' </summary>
    Property aErrorItemCantidad As Integer
        Get
            Return Me.iaErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            Me.iaErrorItemCantidad = value
            ReDim Me.aaErrores(value - 1)
        End Set
    End Property

    Private isErrorItemCantidad As Integer
    Private asErrores() As sError
    ''' <summary>
    ''' Follows the same reallocation rule for asErrores, so resizing also clears the s group's
    ''' stored errors.
    ''' </summary>
    Property sErrorItemCantidad As Integer
        Get
            Return Me.isErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            Me.isErrorItemCantidad = value
            ReDim Me.asErrores(value - 1)
        End Set
    End Property

    ''' <summary>
    ''' Returns the first error whatever IndiceItem currently is. The test count - 1 &gt; -1 is
    ''' simply count &gt;= 1, so an empty list yields an empty string instead of indexing a slot
    ''' that does not exist.
    ''' </summary>
    ReadOnly Property pqErrorCodigo1 As String
        Get
            If pqErrorItemCantidad - 1 > -1 Then
                Return Me.apqErrores(0).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The a-group version of the first-error code. With aErrorItemCantidad at 0, the guard returns
    ''' "" before aaErrores(0) is touched.
    ''' </summary>
    ReadOnly Property aErrorCodigo1 As String
        Get
            If Me.aErrorItemCantidad - 1 > -1 Then
                Return Me.aaErrores(0).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' With sErrorItemCantidad at 0 the array has no slot 0, so this guard is what keeps the read
    ''' from failing.
    ''' </summary>
    ReadOnly Property sErrorCodigo1 As String
        Get
            If Me.sErrorItemCantidad - 1 > -1 Then
                Return Me.asErrores(0).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Description counterpart of pqErrorCodigo1. It returns the same empty-string result when no
    ''' errors are sized.
    ''' </summary>
    ReadOnly Property pqErrorDescripcion1 As String
        Get
            If pqErrorItemCantidad - 1 > -1 Then
                Return Me.apqErrores(0).descripcion
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Pairs with aErrorCodigo1: both read slot 0 and share the same count guard.
    ''' </summary>
    ReadOnly Property aErrorDescripcion1 As String
        Get
            If Me.aErrorItemCantidad - 1 > -1 Then
                Return Me.aaErrores(0).descripcion
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Pairs with sErrorCodigo1 under the same guard.
    ''' </summary>
    ReadOnly Property sErrorDescripcion1 As String
        Get
            If Me.sErrorItemCantidad - 1 > -1 Then
                Return Me.asErrores(0).descripcion
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reads the error at the shared IndiceItem, the same index the transaction properties use. For
    ''' example, with 3 errors, indexes 0 to 2 return entries, while 3 or -1 returns an empty string
    ''' instead of throwing. And evaluates both comparisons, which is harmless here because neither
    ''' has side effects.
    ''' </summary>
    ReadOnly Property pqErrorCodigo As String
        Get
            If Me.IndiceItem >= 0 And Me.IndiceItem <= pqErrorItemCantidad - 1 Then
                Return Me.apqErrores(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same range test against aErrorItemCantidad. Moving IndiceItem for the transaction array
    ''' therefore also moves which a error is reported.
    ''' </summary>
    ReadOnly Property aErrorCodigo As String
        Get
            If Me.IndiceItem >= 0 And Me.IndiceItem <= Me.aErrorItemCantidad - 1 Then
                Return Me.aaErrores(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same range test against sErrorItemCantidad. An IndiceItem past the s error count gives ""
    ''' rather than an exception.
    ''' </summary>
    ReadOnly Property sErrorCodigo As String
        Get
            If Me.IndiceItem >= 0 And Me.IndiceItem <= Me.sErrorItemCantidad - 1 Then
                Return Me.asErrores(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Description at IndiceItem, under the same bounds rule as pqErrorCodigo.
    ''' </summary>
    ReadOnly Property pqErrorDescripcion As String
        Get
            If Me.IndiceItem >= 0 And Me.IndiceItem <= pqErrorItemCantidad - 1 Then
                Return Me.apqErrores(Me.IndiceItem).descripcion
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Description at IndiceItem for the a group. It is checked against the a count, not the pq
    ''' count.
    ''' </summary>
    ReadOnly Property aErrorDescripcion As String
        Get
            If Me.IndiceItem >= 0 And Me.IndiceItem <= Me.aErrorItemCantidad - 1 Then
                Return Me.aaErrores(Me.IndiceItem).descripcion
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Description at IndiceItem for the s group.
    ''' </summary>
    ReadOnly Property sErrorDescripcion As String
        Get
            If Me.IndiceItem >= 0 And Me.IndiceItem <= Me.sErrorItemCantidad - 1 Then
                Return Me.asErrores(Me.IndiceItem).descripcion
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reads the same field as pqCantPaginas, so both names always agree.
    ''' </summary>
    ReadOnly Property pqRespuestaCantidadPaginas As Integer
        Get
            Return Me.ipqCantPaginas
        End Get
    End Property

    ''' <summary>
    ''' Another name for pqHayError, backed by the same ipqHayError flag.
    ''' </summary>
    ReadOnly Property pqRespuestaHayError As Boolean
        Get
            Return Me.ipqHayError
        End Get
    End Property

    ''' <summary>
    ''' Unlike the a and s versions below, this returns the field as it is, so it can be Nothing
    ''' when no code has been stored.
    ''' </summary>
    ReadOnly Property pqRespuestaCodigoTransaccion As String
        Get
            Return strpqRespuestaCodigoTransaccion
        End Get
    End Property

    ReadOnly Property pqRespuestaResultado As Boolean
        Get
            Return ipqRespuestaResultado
        End Get
    End Property

    ''' <summary>
    ''' Turns a missing code into an empty string, so COM callers get a string rather than a null
    ''' reference.
    ''' </summary>
    ReadOnly Property aRespuestaCodigoTransaccion As String
        Get
            If Me.straRespuestaCodigoTransaccion Is Nothing Then Return ""
            Return straRespuestaCodigoTransaccion
        End Get
    End Property


    ''' <summary>
    ''' Applies the same Nothing-to-empty rule as aRespuestaCodigoTransaccion.
    ''' </summary>
    ReadOnly Property sRespuestaCodigoTransaccion As String
        Get
            If Me.strsRespuestaCodigoTransaccion Is Nothing Then Return ""
            Return strsRespuestaCodigoTransaccion
        End Get
    End Property


    ReadOnly Property aCantPaginas As Integer
        Get
            Return Me.iaCantPaginas
        End Get
    End Property

    ReadOnly Property sCantPaginas As Integer
        Get
            Return Me.isCantPaginas
        End Get
    End Property

    ReadOnly Property pqCantPaginas As Integer
        Get
            Return Me.ipqCantPaginas
        End Get
    End Property

    ReadOnly Property aHayError As Boolean
        Get
            Return Me.iaHayError
        End Get
    End Property

    ReadOnly Property pqHayError As Boolean
        Get
            Return Me.ipqHayError
        End Get
    End Property

    ReadOnly Property aRespuestaaIdTransacAsociada As String
        Get
            Return Me.straid_transac_asociada
        End Get
    End Property

    ReadOnly Property aRespuestaResultado As Boolean
        Get
            Return Me.iaRespuestaResultado
        End Get
    End Property

    ''' <summary>
    ''' Boolean.ToString gives "True" or "False", a text form of aRespuestaResultado.
    ''' </summary>
    ReadOnly Property aRespuestaResultadoS As String
        Get
            Return iaRespuestaResultado.ToString
        End Get
    End Property

    ReadOnly Property sRespuestaResultado As Boolean
        Get
            Return Me.isRespuestaResultado
        End Get
    End Property


    ''' <summary>
    ''' Converts the flag to text and back with CBool, so the result always equals
    ''' sRespuestaResultado. Despite the S suffix, the property is typed Boolean.
    ''' </summary>
    ReadOnly Property sRespuestaResultadoS As Boolean
        Get
            Return CBool(Me.isRespuestaResultado.ToString)
        End Get
    End Property

    ''' <summary>
    ''' Every a-prefixed property from here on reads or writes one field of aaTransacciones at the
    ''' current IndiceItem, with no bounds check. The array must already hold an entry at that
    ''' index, or an IndexOutOfRangeException follows. For each item, set IndiceItem first and then
    ''' its fields.
    ''' </summary>
    Property aIddetalleevento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).id_detalle_evento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).id_detalle_evento = value
        End Set
    End Property

    Property aIdTransaccion As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).id_transaccion
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).id_transaccion = value
        End Set
    End Property

    Property anombre As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).nombre
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).nombre = value
        End Set
    End Property


    Property afOperacion As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).f_operacion
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).f_operacion = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Boolean of its own in the entry, separate from the apIdsTransac text.
    ''' </summary>
    Property apIdsTransacNo As Boolean
        Get
            Return Me.aaTransacciones(Me.IndiceItem).p_ids_transacNo
        End Get
        Set(ByVal value As Boolean)
            Me.aaTransacciones(Me.IndiceItem).p_ids_transacNo = value
        End Set
    End Property

    Property apIdsTransac As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).p_ids_transac
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).p_ids_transac = value
        End Set
    End Property

    Property aapellido As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).apellido
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).apellido = value
        End Set
    End Property

    Property acuitdestino As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).cuit_destino
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).cuit_destino = value
        End Set
    End Property
    Property acuitorigen As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).cuit_origen
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).cuit_origen = value
        End Set
    End Property
    Property adepto As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).depto
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).depto = value
        End Set
    End Property
    Property adireccion As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).direccion
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).direccion = value
        End Set
    End Property
    Property afevento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).f_evento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).f_evento = value
        End Set
    End Property

    Property afechaNacimiento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).fecha_nacimiento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).fecha_nacimiento = value
        End Set
    End Property

    Property aglndestino As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).gln_destino
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).gln_destino = value
        End Set
    End Property

    Property aglnorigen As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).gln_origen
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).gln_origen = value
        End Set
    End Property

    ''' <summary>
    ''' aglgtin and agtin read and write the same gtin field, so a value set through either one is
    ''' seen through both.
    ''' </summary>
    Property aglgtin As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).gtin
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).gtin = value
        End Set
    End Property

    Property agtin As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).gtin
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).gtin = value
        End Set
    End Property


    Property aghevento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).h_evento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).h_evento = value
        End Set
    End Property

    ''' <summary>
    ''' ahevento and aghevento above share the h_evento field, so a value written through either
    ''' name is read back through both.
    ''' </summary>
    Property ahevento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).h_evento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).h_evento = value
        End Set
    End Property

    Property aorderby As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).orderby
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).orderby = value
        End Set
    End Property

    ''' <summary>
    ''' Per-entry page and offset values, held as integers. COM callers passing text rely on the
    ''' runtime to convert it.
    ''' </summary>
    Property aPagina As Integer
        Get
            Return Me.aaTransacciones(Me.IndiceItem).pagina
        End Get
        Set(ByVal value As Integer)
            Me.aaTransacciones(Me.IndiceItem).pagina = value
        End Set
    End Property

    Property aoffset As Integer
        Get
            Return Me.aaTransacciones(Me.IndiceItem).offset
        End Get
        Set(ByVal value As Integer)
            Me.aaTransacciones(Me.IndiceItem).offset = value
        End Set
    End Property

    ''' <summary>
    ''' An empty string is stored as 0, and the getter returns the number's text, so setting "" and
    ''' reading it back gives "0". CLng rounds decimal text, for example "12.6" becomes 13. Text it
    ''' cannot parse, such as "abc", throws InvalidCastException.
    ''' </summary>
    Property aidProvincia As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).idProvincia.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            Me.aaTransacciones(Me.IndiceItem).idProvincia = CLng(value)
        End Set
    End Property


    Property aclocalidad As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).clocalidad
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).clocalidad = value
        End Set
    End Property


    Property acprovincia As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).cprovincia
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).cprovincia = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same empty-to-zero rule and CLng conversion as aidProvincia.
    ''' </summary>
    Property aidLocalidad As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).idLocalidad.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            Me.aaTransacciones(Me.IndiceItem).idLocalidad = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' This setter has no empty-string guard, so CLng("") throws InvalidCastException; callers must
    ''' pass numeric text. The getter formats the number with CStr, so 3 comes back as "3".
    ''' </summary>
    Property aidEstadoTransaccion As String
        Get
            Return CStr(Me.aaTransacciones(Me.IndiceItem).idEstadoTransaccion)
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).idEstadoTransaccion = CLng(value)
        End Set
    End Property


    Property aPedido As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).pedido
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).pedido = value
        End Set
    End Property

    Property aidevento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).id_evento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).id_evento = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag stored beside the id_evento text in the same entry. Changing one leaves the
    ''' other as it was.
    ''' </summary>
    Property aidEventoNO As Boolean
        Get
            Return Me.aaTransacciones(Me.IndiceItem).id_eventoNo
        End Get
        Set(ByVal value As Boolean)
            Me.aaTransacciones(Me.IndiceItem).id_eventoNo = value
        End Set
    End Property

    ''' <summary>
    ''' Follows the aidProvincia rule: "" is stored as 0, and other text goes through CLng.
    ''' </summary>
    Property aidmotivodevolucion As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).idmotivodevolucion.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            Me.aaTransacciones(Me.IndiceItem).idmotivodevolucion = CLng(value)
        End Set
    End Property

    Property aidmotivodevolucionNO As Boolean
        Get
            Return Me.aaTransacciones(Me.IndiceItem).idmotivodevolucionNo
        End Get
        Set(ByVal value As Boolean)
            Me.aaTransacciones(Me.IndiceItem).idmotivodevolucionNo = value
        End Set
    End Property

    Property aCalle As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).calle
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).calle = value
        End Set
    End Property

    ''' <summary>
    ''' Like aidEstadoTransaccion, this setter has no empty-string default, so "" throws instead of
    ''' becoming 0.
    ''' </summary>
    Property aidTipoDocumento As String
        Get
            Return CStr(Me.aaTransacciones(Me.IndiceItem).idtipodocumento)
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).idtipodocumento = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from the numeric idtipodocumento above, so each must be set on its own.
    ''' </summary>
    Property aidTipoDocumentoNO As Boolean
        Get
            Return Me.aaTransacciones(Me.IndiceItem).idtipodocumentoNo
        End Get
        Set(ByVal value As Boolean)
            Me.aaTransacciones(Me.IndiceItem).idtipodocumentoNo = value
        End Set
    End Property


    ''' <summary>
    ''' Companion flag for aidobrasocial below, held as a separate Boolean field.
    ''' </summary>
    Property aidObraSocialNO As Boolean
        Get
            Return Me.aaTransacciones(Me.IndiceItem).id_obra_socialNo
        End Get
        Set(ByVal value As Boolean)
            Me.aaTransacciones(Me.IndiceItem).id_obra_socialNo = value
        End Set
    End Property

    Property aDevento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).d_evento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).d_evento = value
        End Set
    End Property

    Property aidobrasocial As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).id_obra_social
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).id_obra_social = value
        End Set
    End Property


    Property alocalidad As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).localidad
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).localidad = value
        End Set
    End Property

    Property alote As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).lote
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).lote = value
        End Set
    End Property

    Property andocumento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).n_documento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).n_documento = value
        End Set
    End Property

    Property anfactura As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).n_factura
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).n_factura = value
        End Set
    End Property


    Property anpostal As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).n_postal
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).n_postal = value
        End Set
    End Property

    Property anremito As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).n_remito
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).n_remito = value
        End Set
    End Property

    Property anombres As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).nombres
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).nombres = value
        End Set
    End Property

    Property anroasociado As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).nro_asociado
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).nro_asociado = value
        End Set
    End Property

    Property anumero As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).numero
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).numero = value
        End Set
    End Property

    Property anumeroserial As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).numero_serial
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).numero_serial = value
        End Set
    End Property

    Property apiso As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).piso
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).piso = value
        End Set
    End Property

    Property aprovincia As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).provincia
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).provincia = value
        End Set
    End Property

    Property asexo As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).sexo
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).sexo = value
        End Set
    End Property

    Property atelefono As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).telefono
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).telefono = value
        End Set
    End Property

    Property atipodocumento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).tipo_documento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).tipo_documento = value
        End Set
    End Property

    Property avencimiento As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).vencimiento
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).vencimiento = value
        End Set
    End Property

    ''' <summary>
    ''' Quantity is kept as text in the entry. No numeric conversion or range check happens here.
    ''' </summary>
    Property acantidad As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).cantidad
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).cantidad = value
        End Set
    End Property

    ''' <summary>
    ''' The serial-range bounds are stored as given. Nothing here compares the lower bound with the
    ''' upper one.
    ''' </summary>
    Property adesdenumeroserial As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).desde_numero_serial
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).desde_numero_serial = value
        End Set
    End Property

    Property ahastanumeroserial As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).hasta_numero_serial
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).hasta_numero_serial = value
        End Set
    End Property

    ''' <summary>
    ''' Date filters are stored as strings with no parsing or format check, so any text is accepted
    ''' here.
    ''' </summary>
    Property afechaOpDesde As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).fechaOpDesde
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).fechaOpDesde = value
        End Set
    End Property

    Property afechaOpHasta As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).fechaOpHasta
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).fechaOpHasta = value
        End Set
    End Property

    Property afechaTDesde As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).fechaTDesde
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).fechaTDesde = value
        End Set
    End Property

    Property afechatHasta As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).fechatHasta
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).fechatHasta = value
        End Set
    End Property

    Property afechaVtoDesde As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).fechaVtoDesde
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).fechaVtoDesde = value
        End Set
    End Property

    Property afechaVtoHasta As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).fechaVtoHasta
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).fechaVtoHasta = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a plain string, unlike aidEstadoTransaccion, which converts its value to a number.
    ''' </summary>
    Property aidEstado As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).idEstado
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).idEstado = value
        End Set
    End Property

    Property aglnInformador As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).gln_informador
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).gln_informador = value
        End Set
    End Property

    ''' <summary>
    ''' The global ids are stored as text with no conversion, so leading zeros survive.
    ''' </summary>
    Property aidglobal As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).idGlobal
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).idGlobal = value
        End Set
    End Property

    Property aRazonSocialOrigen As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).razon_social_origen
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).razon_social_origen = value
        End Set
    End Property

    Property aRazonSocialDestino As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).razon_social_destino
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).razon_social_destino = value
        End Set
    End Property

    Property aIdTransaccionGlobal As String
        Get
            Return Me.aaTransacciones(Me.IndiceItem).id_transaccion_global
        End Get
        Set(ByVal value As String)
            Me.aaTransacciones(Me.IndiceItem).id_transaccion_global = value
        End Set
    End Property

    ''' <summary>
    ''' Length of the sustancias array of the current pq entry. Valid values for iSubIndiceitem run
    ''' from 0 to this count minus 1. Reading it throws if sustancias is Nothing.
    ''' </summary>
    ReadOnly Property pqsustanciaitemcantidad As Integer
        Get
            Return Me.apqTransacciones(Me.IndiceItem).sustancias.Length
        End Get
    End Property

    ''' <summary>
    ''' Two-level access: IndiceItem picks the pq transaction and iSubIndiceitem picks the substance
    ''' within it, and both must be in range. For example, with 2 substances, iSubIndiceitem 0 or 1
    ''' works and 2 throws.
    ''' </summary>
    Property pqsustanciaporcentaje As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).sustancias(iSubIndiceitem).porcentaje
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).sustancias(iSubIndiceitem).porcentaje = value
        End Set
    End Property
    Property pqsustanciadSustancia As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).sustancias(iSubIndiceitem).d_sustancia
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).sustancias(iSubIndiceitem).d_sustancia = value
        End Set
    End Property

    Property pqsustanciacSustancia As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).sustancias(iSubIndiceitem).c_sustancia
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).sustancias(iSubIndiceitem).c_sustancia = value
        End Set
    End Property
    ''' <summary>
    ''' From here on, the pq properties address apqTransacciones(IndiceItem) directly, with the same
    ''' in-range precondition as the a group and no bounds check.
    ''' </summary>
    Property pqunidaddemedida As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).unidad_de_medida
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).unidad_de_medida = value
        End Set
    End Property

    Property pqtelefono As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).telefono
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).telefono = value
        End Set
    End Property


    ''' <summary>
    ''' Stored and returned as given, with no trimming.
    ''' </summary>
    Property pqrazonsocialprincipal As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).razon_social_principal
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).razon_social_principal = value
        End Set
    End Property

    Property pqpiso As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).piso
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).piso = value
        End Set
    End Property

    Property pqnumero As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).numero
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).numero = value
        End Set
    End Property

    Property pqnombretipoagente As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).nombre_tipo_agente
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).nombre_tipo_agente = value
        End Set
    End Property

    Property pqnombreprovincia As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).nombre_provincia
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).nombre_provincia = value
        End Set
    End Property

    Property pqnombrelocalidad As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).nombre_localidad
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).nombre_localidad = value
        End Set
    End Property

    ''' <summary>
    ''' The alta, baja and mod dates are kept as text, so no date format is enforced here.
    ''' </summary>
    Property pqfechamod As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).fecha_mod
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).fecha_mod = value
        End Set
    End Property

    Property pqfechabaja As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).fecha_baja
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).fecha_baja = value
        End Set
    End Property

    Property pqfechaalta As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).fecha_alta
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).fecha_alta = value
        End Set
    End Property

    Property pqentrecalle2 As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).entre_calle_2
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).entre_calle_2 = value
        End Set
    End Property

    Property pqentrecalle1 As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).entre_calle_1
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).entre_calle_1 = value
        End Set
    End Property

    Property pqemail As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).email
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).email = value
        End Set
    End Property

    Property pqdireccion As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).direccion
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).direccion = value
        End Set
    End Property

    Property pqdepartamento As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).departamento
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).departamento = value
        End Set
    End Property

    Property pqcodigopostal As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).codigo_postal
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).codigo_postal = value
        End Set
    End Property

    ''' <summary>
    ''' This name and pqestadodescripcion further down both map to the estadodescrpcion field, so
    ''' either name reads the same value.
    ''' </summary>
    Property pqestadodescrpcion As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).estadodescrpcion
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).estadodescrpcion = value
        End Set
    End Property

    ''' <summary>
    ''' Per-entry page fields, separate from the class-level ipqCantPaginas behind pqCantPaginas.
    ''' Setting one does not change the other.
    ''' </summary>
    Property pqcantidadpaginas As Integer
        Get
            Return Me.apqTransacciones(Me.IndiceItem).cantidadpaginas
        End Get
        Set(ByVal value As Integer)
            Me.apqTransacciones(Me.IndiceItem).cantidadpaginas = value
        End Set
    End Property


    Property pqcantidadporpaginas As Integer
        Get
            Return Me.apqTransacciones(Me.IndiceItem).cantidadporpaginas
        End Get
        Set(ByVal value As Integer)
            Me.apqTransacciones(Me.IndiceItem).cantidadporpaginas = value
        End Set
    End Property

    ''' <summary>
    ''' Blank or whitespace-only text is stored as 0. Any other text goes through CSByte, which
    ''' accepts only -128 to 127, so "200" throws OverflowException. A Nothing value throws on Trim
    ''' before the default can apply.
    ''' </summary>
    Property pqinscripto As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).inscripto.ToString
        End Get
        Set(ByVal value As String)
            If value.Trim = "" Then value = "0"
            Me.apqTransacciones(Me.IndiceItem).inscripto = CSByte(value)
        End Set
    End Property


    Property pqfechavigencia As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).fechavigencia
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).fechavigencia = value
        End Set
    End Property
    ''' <summary>
    ''' Spelled differently from pqestadodescrpcion above, but reads and writes the same field.
    ''' </summary>
    Property pqestadodescripcion As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).estadodescrpcion
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).estadodescrpcion = value
        End Set
    End Property
    ''' <summary>
    ''' gtin and gtin2 are separate fields of the entry, and setting one leaves the other untouched.
    ''' </summary>
    Property pqGTIN As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).gtin
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).gtin = value
        End Set
    End Property
    Property pqGTIN2 As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).gtin2
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).gtin2 = value
        End Set
    End Property

    Property pqcuit As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).cuit
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).cuit = value
        End Set
    End Property
    Property pqRNQP As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).RNQP
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).RNQP = value
        End Set
    End Property
    Property pqrazonsocial As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).razonsocial
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).razonsocial = value
        End Set
    End Property
    ''' <summary>
    ''' No empty-string default is applied here, unlike aidProvincia in the a group. The text is
    ''' passed straight to the entry.
    ''' </summary>
    Property pqidprovincia As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).idprovincia
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).idprovincia = value
        End Set
    End Property
    Property pqidtipoagente As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).idtipoagente
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).idtipoagente = value
        End Set
    End Property
    Property pqidlocalidad As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).idlocalidad
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).idlocalidad = value
        End Set
    End Property
    ''' <summary>
    ''' The product code is stored as text in the current pq entry, under the same IndiceItem
    ''' precondition.
    ''' </summary>
    Property pqCodProducto As String
        Get
            Return Me.apqTransacciones(Me.IndiceItem).cod_producto
        End Get
        Set(ByVal value As String)
            Me.apqTransacciones(Me.IndiceItem).cod_producto = value
        End Set
    End Property


#End Region

End Class
