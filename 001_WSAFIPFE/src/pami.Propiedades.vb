' Exposes the fields of one record at a time from the apqTransacciones and asTransacciones arrays
' as flat properties, along with the pami class's proxy, file-name, timeout and license settings.
' A caller first sizes an array through pqTransaccionItemCantidad or sTransaccionItemCantidad,
' then sets IndiceItem (or one of its aliases) to choose a record, and then reads or writes that
' record one property at a time. Every record property indexes its array with the current
' IndiceItem, so that single index is state shared by all of them. Numeric record fields are
' exchanged as text, with empty text stored as 0 through CLng. License handling reads a license
' file through Factura.SCActivador, activates one online when needed, and reports failure through
' UltimoNumeroError and UltimoMensajeError rather than by throwing.
Option Strict Off
Option Explicit On
Imports System.Xml.Serialization

Imports System.IO.Compression
Imports System.Math
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Reflection

Partial Public Class pami

#Region "Declaraciones"

#Region "Licencia"
#End Region

#Region "Conexión con internet vía Proxy"
#End Region
#Region "Opciones extras"
#End Region


    'soporte sanitario




#End Region

    ''' <summary>
    ''' pqdDominioSsemi and pqdDominiosemi both read and write d_dominio_semi of the current record,
    ''' so a write through either name is seen by the other.
    ''' </summary>
    Public Property pqdDominioSsemi() As String
        Get
            Return apqTransacciones(IndiceItem).d_dominio_semi
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).d_dominio_semi = value
        End Set
    End Property
    Public Property pqdDominiosemi() As String
        Get
            Return apqTransacciones(IndiceItem).d_dominio_semi
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).d_dominio_semi = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other pq-prefixed record properties, this works on apqTransacciones(IndiceItem), so
    ''' pqTransaccionItemCantidad must have sized the array and IndiceItem must lie between 0 and
    ''' that count minus 1.
    ''' </summary>
    Public Property pqdDominioTractor() As String
        Get
            Return apqTransacciones(IndiceItem).d_dominio_tractor
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).d_dominio_tractor = value
        End Set
    End Property
    Public Property pqdjai() As String
        Get
            Return apqTransacciones(IndiceItem).djai
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).djai = value
        End Set
    End Property
    Public Property pqDocDespachoPlaza() As String
        Get
            Return apqTransacciones(IndiceItem).doc_despacho_plaza
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).doc_despacho_plaza = value
        End Set
    End Property
    Public Property pqDocPermisoEmbarque() As String
        Get
            Return apqTransacciones(IndiceItem).doc_permiso_embarque
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).doc_permiso_embarque = value
        End Set
    End Property
    Public Property pqfOperacion() As String
        Get
            Return apqTransacciones(IndiceItem).f_operacion
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).f_operacion = value
        End Set
    End Property
    Public Property pqGlnDestino() As String
        Get
            Return apqTransacciones(IndiceItem).gln_destino
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).gln_destino = value
        End Set
    End Property
    Public Property pqglnOrigen() As String
        Get
            Return apqTransacciones(IndiceItem).gln_origen
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).gln_origen = value
        End Set
    End Property
    ''' <summary>
    ''' The record holds a Long, but callers exchange text. Empty text, and Nothing (which VB
    ''' compares equal to ""), becomes "0" before CLng, so setting "" and reading back gives "0".
    ''' Non-numeric text makes CLng throw before the record is written, and fractional text is
    ''' rounded by CLng rather than rejected.
    ''' </summary>
    Public Property pqidEvento() As String
        Get
            Return (CStr(apqTransacciones(IndiceItem).id_evento))
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            apqTransacciones(IndiceItem).id_evento = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' This Boolean is stored beside id_evento but separately from it. Setting pqidEvento never
    ''' changes it, and setting it never changes pqidEvento, so callers keep the pair consistent
    ''' themselves.
    ''' </summary>
    Public Property pqidEventoNO() As Boolean
        Get
            Return apqTransacciones(IndiceItem).id_eventoNo
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).id_eventoNo = value
        End Set
    End Property
    ''' <summary>
    ''' Follows the same empty-to-"0" rule as pqidEvento. Because the getter applies CStr, a stored
    ''' 0 reads back as "0" and never as an empty string.
    ''' </summary>
    Public Property pqIdPasoFronteraEgreso() As String
        Get
            Return CStr(apqTransacciones(IndiceItem).id_paso_frontera_egreso)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            apqTransacciones(IndiceItem).id_paso_frontera_egreso = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Each NO-suffixed property is an independent Boolean field of the record, written only
    ''' through its own setter.
    ''' </summary>
    Public Property pqIdPasoFronteraEgresoNO() As Boolean
        Get
            Return apqTransacciones(IndiceItem).id_paso_frontera_egresoNo
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).id_paso_frontera_egresoNo = value
        End Set
    End Property
    Public Property pqIdPasoFronteraIngresoNO() As Boolean
        Get
            Return apqTransacciones(IndiceItem).id_paso_frontera_ingresoNo
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).id_paso_frontera_ingresoNo = value
        End Set
    End Property
    ''' <summary>
    ''' Follows the same conversion as pqIdPasoFronteraEgreso, into the record's ingreso field. The
    ''' two crossing identifiers and their NO flags are four separate fields.
    ''' </summary>
    Public Property pqIdPasoFronteraIngreso() As String
        Get
            Return CStr(apqTransacciones(IndiceItem).id_paso_frontera_ingreso)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            apqTransacciones(IndiceItem).id_paso_frontera_ingreso = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Converts like pqidEvento, so "" is stored as 0 and "12" as 12.
    ''' </summary>
    Public Property pqIdTipoDocumento() As String
        Get
            Return (CStr(apqTransacciones(IndiceItem).id_tipo_documento))
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            apqTransacciones(IndiceItem).id_tipo_documento = CLng(value)
        End Set
    End Property
    Public Property pqIdTipoDocumentoNO() As Boolean
        Get
            Return (apqTransacciones(IndiceItem).id_tipo_documentoNo)
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).id_tipo_documentoNo = value
        End Set
    End Property
    ''' <summary>
    ''' This flag belongs to id_tipo_documento_operacion, which is a field separate from
    ''' id_tipo_documento and its own NO flag at pqIdTipoDocumentoNO.
    ''' </summary>
    Public Property pqIdTipoDocumentoOperacionNO() As Boolean
        Get
            Return apqTransacciones(IndiceItem).id_tipo_documento_operacionNo
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).id_tipo_documento_operacionNo = value
        End Set
    End Property
    Public Property pqIdTipoTransporteNO() As Boolean
        Get
            Return apqTransacciones(IndiceItem).id_tipo_transporteNo
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).id_tipo_transporteNo = value
        End Set
    End Property
    Public Property pqNcantidadNO() As Boolean
        Get
            Return apqTransacciones(IndiceItem).n_cantidadNo
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).n_cantidadNo = value
        End Set
    End Property
    Public Property pqNDocumentoNO() As Boolean
        Get
            Return apqTransacciones(IndiceItem).n_documentoNo
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).n_documentoNo = value
        End Set
    End Property
    ''' <summary>
    ''' Converts like pqidEvento. Text that CLng cannot read throws before anything is written.
    ''' </summary>
    Public Property pqIdTipoDocumentoOperacion() As String
        Get
            Return (CStr(apqTransacciones(IndiceItem).id_tipo_documento_operacion))
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            apqTransacciones(IndiceItem).id_tipo_documento_operacion = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Converts like pqidEvento. Its companion flag is pqIdTipoTransporteNO.
    ''' </summary>
    Public Property pqIdTipoTransporte() As String
        Get
            Return CStr(apqTransacciones(IndiceItem).id_tipo_transporte)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            apqTransacciones(IndiceItem).id_tipo_transporte = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' pqMCalidadAnalitica and pqMCalidadAnaliticaNo are two separate Boolean fields, and setting
    ''' one leaves the other as it was.
    ''' </summary>
    Public Property pqMCalidadAnalitica() As Boolean
        Get
            Return apqTransacciones(IndiceItem).m_calidad_analitica
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).m_calidad_analitica = value
        End Set
    End Property
    Public Property pqMCalidadAnaliticaNo() As Boolean
        Get
            Return apqTransacciones(IndiceItem).m_calidad_analiticaNo
        End Get
        Set(ByVal value As Boolean)
            apqTransacciones(IndiceItem).m_calidad_analiticaNo = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text exactly as given, with no conversion or empty check.
    ''' </summary>
    Public Property pqmEntregaParcial() As String
        Get
            Return apqTransacciones(IndiceItem).m_entrega_parcial
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).m_entrega_parcial = value
        End Set
    End Property

    ''' <summary>
    ''' pqNCantidadl and pqNCantidad both read and write n_cantidad, so either name sees the other's
    ''' value.
    ''' </summary>
    Public Property pqNCantidadl() As Double
        Get
            Return apqTransacciones(IndiceItem).n_cantidad
        End Get
        Set(ByVal value As Double)
            apqTransacciones(IndiceItem).n_cantidad = value
        End Set
    End Property
    Public Property pqNCantidad() As Double
        Get
            Return apqTransacciones(IndiceItem).n_cantidad
        End Get
        Set(ByVal value As Double)
            apqTransacciones(IndiceItem).n_cantidad = value
        End Set
    End Property
    Public Property pqNCertRnpq() As String
        Get
            Return apqTransacciones(IndiceItem).n_cert_rnpq
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).n_cert_rnpq = value
        End Set
    End Property
    ''' <summary>
    ''' This setter replaces empty text with "0" like the converting setters do, but it stores the
    ''' text without CLng, so non-numeric text is kept as written instead of throwing. The getter
    ''' still wraps the stored value in CStr.
    ''' </summary>
    Public Property pqNDocumento() As String
        Get
            Return CStr(apqTransacciones(IndiceItem).n_documento)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            apqTransacciones(IndiceItem).n_documento = value
        End Set
    End Property
    Public Property pqNDocumentoOperacion() As String
        Get
            Return apqTransacciones(IndiceItem).n_documento_operacion
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).n_documento_operacion = value
        End Set
    End Property
    Public Property pqNLote() As String
        Get
            Return apqTransacciones(IndiceItem).n_lote
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).n_lote = value
        End Set
    End Property
    Public Property pqNRemito() As String
        Get
            Return apqTransacciones(IndiceItem).n_remito
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).n_remito = value
        End Set
    End Property
    Public Property pqNSerie() As String
        Get
            Return apqTransacciones(IndiceItem).n_serie
        End Get
        Set(ByVal value As String)
            apqTransacciones(IndiceItem).n_serie = value
        End Set
    End Property
    ''' <summary>
    ''' Setting the count ReDims apqTransacciones to indexes 0 through value minus 1, without
    ''' Preserve, so every record already entered is discarded. Set the count before filling
    ''' records, not after. A value of 3 gives indexes 0, 1 and 2, and a value of 0 gives an empty
    ''' array. The count is stored only after the ReDim, so if ReDim throws, the old count remains.
    ''' </summary>
    Public Property pqTransaccionItemCantidad() As Integer
        Get
            Return iTransaccionItemCantidad
        End Get
        Set(ByVal value As Integer)
            ReDim apqTransacciones(value - 1)
            iTransaccionItemCantidad = value
        End Set
    End Property

    ''' <summary>
    ''' Sizes aaTransacciones the same way, again discarding its contents. No property in this file
    ''' reads or writes its records.
    ''' </summary>
    Public Property aTransaccionItemCantidad() As Integer
        Get
            Return iaTransaccionItemCantidad
        End Get
        Set(ByVal value As Integer)
            ReDim aaTransacciones(value - 1)
            iaTransaccionItemCantidad = value
        End Set
    End Property

    ''' <summary>
    ''' Sizes asTransacciones, which all s-prefixed record properties index, and clears its previous
    ''' contents.
    ''' </summary>
    Public Property sTransaccionItemCantidad() As Integer
        Get
            Return isTransaccionItemCantidad
        End Get
        Set(ByVal value As Integer)
            ReDim asTransacciones(value - 1)
            isTransaccionItemCantidad = value
        End Set
    End Property
    ''' <summary>
    ''' IndiceItem, pqIndiceItem, aIndiceItem and sIndiceItem all read and write the one field
    ''' iIndiceItem, so moving the index through any of them moves it for both arrays. No range
    ''' check is made here. An index outside 0 through count minus 1 fails only later, when a record
    ''' property indexes the array.
    ''' </summary>
    Public Property IndiceItem() As Integer
        Get
            Return Me.iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set
    End Property
    Public Property pqIndiceItem() As Integer
        Get
            Return Me.iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set
    End Property
    ''' <summary>
    ''' pqSubIndiceItem has its own field, iSubIndiceitem, and is independent of iIndiceItem. No
    ''' record property in this file indexes with it.
    ''' </summary>
    Public Property pqSubIndiceItem() As Integer
        Get
            Return Me.iSubIndiceitem
        End Get
        Set(ByVal Value As Integer)
            iSubIndiceitem = Value
        End Set
    End Property
    Public Property aIndiceItem() As Integer
        Get
            Return Me.iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set
    End Property
    Public Property sIndiceItem() As Integer
        Get
            Return Me.iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set
    End Property

#Region "Soporte sanitario - métodos"
    ''' <summary>
    ''' sTimeOut and aTimeOut share itimeout, so setting one changes the value the other returns.
    ''' </summary>
    Public Property sTimeOut() As Integer
        Get
            Return itimeout
        End Get
        Set(ByVal value As Integer)
            itimeout = value
        End Set
    End Property
    Public Property aTimeOut() As Integer
        Get
            Return itimeout
        End Get
        Set(ByVal value As Integer)
            itimeout = value
        End Set
    End Property
    ''' <summary>
    ''' sVersion and aVersion share isversion in the same way.
    ''' </summary>
    Public Property sVersion() As Integer
        Get
            Return isversion
        End Get
        Set(ByVal value As Integer)
            isversion = value
        End Set
    End Property
    Public Property aVersion() As Integer
        Get
            Return isversion
        End Get
        Set(ByVal value As Integer)
            isversion = value
        End Set
    End Property

    ''' <summary>
    ''' From here to the end of the region, each property works on asTransacciones(IndiceItem).
    ''' sTransaccionItemCantidad must have sized that array, and IndiceItem must point into it.
    ''' </summary>
    Public Property sapellidoNombres() As String
        Get
            Return asTransacciones(IndiceItem).apellidoNombres
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).apellidoNombres = value
        End Set
    End Property
    Public Property scodproducto() As String
        Get
            Return asTransacciones(IndiceItem).cod_producto
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).cod_producto = value
        End Set
    End Property
    Public Property sdireccion() As String
        Get
            Return asTransacciones(IndiceItem).direccion
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).direccion = value
        End Set
    End Property
    ''' <summary>
    ''' sentransporte and sentransporteNO are two independent Booleans on the record.
    ''' </summary>
    Public Property sentransporte() As Boolean
        Get
            Return asTransacciones(IndiceItem).en_transporte
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).en_transporte = value
        End Set
    End Property
    Public Property sfelaboracion() As String
        Get
            Return asTransacciones(IndiceItem).f_elaboracion
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).f_elaboracion = value
        End Set
    End Property
    ''' <summary>
    ''' This is the f_operacion of asTransacciones, distinct from the field behind pqfOperacion even
    ''' though the names match. The current IndiceItem applies to both arrays.
    ''' </summary>
    Public Property sfoperacion() As String
        Get
            Return asTransacciones(IndiceItem).f_operacion
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).f_operacion = value
        End Set
    End Property
    Public Property sftransaccion() As String
        Get
            Return asTransacciones(IndiceItem).ftransaccion
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).ftransaccion = value
        End Set
    End Property
    Public Property sfvto() As String
        Get
            Return asTransacciones(IndiceItem).f_vto
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).f_vto = value
        End Set
    End Property
    Public Property sglndestino() As String
        Get
            Return asTransacciones(IndiceItem).gln_destino
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).gln_destino = value
        End Set
    End Property
    Public Property sglnorigen() As String
        Get
            Return asTransacciones(IndiceItem).gln_origen
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).gln_origen = value
        End Set
    End Property
    ''' <summary>
    ''' Converts like pqidEvento: empty text is stored as 0, and non-numeric text makes CLng throw.
    ''' </summary>
    Public Property sidevento() As String
        Get
            Return CStr(asTransacciones(IndiceItem).id_evento)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            asTransacciones(IndiceItem).id_evento = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Only this setter trims before the empty check. Here "   " becomes 0, while the other
    ''' converting setters pass whitespace-only text to CLng unchanged.
    ''' </summary>
    Public Property sidmotivodestruccion() As String
        Get
            Return CStr(asTransacciones(IndiceItem).id_motivo_destruccion)
        End Get
        Set(ByVal value As String)
            If value.Trim = "" Then value = "0"
            asTransacciones(IndiceItem).id_motivo_destruccion = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' slocalidad keeps a Long, while sclocalidad below keeps separate text. Writing one never
    ''' updates the other.
    ''' </summary>
    Public Property slocalidad() As String
        Get
            Return CStr(asTransacciones(IndiceItem).localidad)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            asTransacciones(IndiceItem).localidad = CLng(value)
        End Set
    End Property
    Public Property sclocalidad() As String
        Get
            Return asTransacciones(IndiceItem).clocalidad
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).clocalidad = value
        End Set
    End Property
    ''' <summary>
    ''' scprovincia is text kept apart from the Long behind sprovincia, so the two can disagree.
    ''' </summary>
    Public Property scprovincia() As String
        Get
            Return asTransacciones(IndiceItem).cprovincia
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).cprovincia = value
        End Set
    End Property


    Public Property smotivodevolucion() As String
        Get
            Return asTransacciones(IndiceItem).motivo_devolucion
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).motivo_devolucion = value
        End Set
    End Property
    Public Property sncae() As String
        Get
            Return asTransacciones(IndiceItem).n_cae
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).n_cae = value
        End Set
    End Property
    Public Property sncai() As String
        Get
            Return asTransacciones(IndiceItem).n_cai
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).n_cai = value
        End Set
    End Property
    ''' <summary>
    ''' The getter applies CDbl to n_cantidad, and the setter stores the Double as received.
    ''' </summary>
    Public Property sncantidad() As Double
        Get
            Return CDbl(asTransacciones(IndiceItem).n_cantidad)
        End Get
        Set(ByVal value As Double)
            asTransacciones(IndiceItem).n_cantidad = value
        End Set
    End Property
    Public Property snlote() As String
        Get
            Return asTransacciones(IndiceItem).n_lote
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).n_lote = value
        End Set
    End Property
    Public Property snmanifiesto() As String
        Get
            Return asTransacciones(IndiceItem).n_manifiesto
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).n_manifiesto = value
        End Set
    End Property
    Public Property snpostal() As String
        Get
            Return asTransacciones(IndiceItem).n_postal
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).n_postal = value
        End Set
    End Property
    Public Property snremito() As String
        Get
            Return asTransacciones(IndiceItem).n_remito
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).n_remito = value
        End Set
    End Property
    Public Property snserie() As String
        Get
            Return asTransacciones(IndiceItem).n_serie
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).n_serie = value
        End Set
    End Property
    Public Property snvalecompra() As String
        Get
            Return asTransacciones(IndiceItem).n_vale_compra
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).n_vale_compra = value
        End Set
    End Property
    ''' <summary>
    ''' Converts like pqidEvento. Its companion flag is snumeroNO.
    ''' </summary>
    Public Property snumero() As String
        Get
            Return CStr(asTransacciones(IndiceItem).numero)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            asTransacciones(IndiceItem).numero = CLng(value)
        End Set
    End Property
    Public Property sobservaciones() As String
        Get
            Return asTransacciones(IndiceItem).observaciones
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).observaciones = value
        End Set
    End Property
    ''' <summary>
    ''' sidtransaccion is stored as text without conversion, unlike sidtransaccionGlobal below,
    ''' which goes through CLng.
    ''' </summary>
    Public Property sidtransaccion() As String
        Get
            Return asTransacciones(IndiceItem).id_transaccion
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).id_transaccion = value
        End Set
    End Property
    ''' <summary>
    ''' Empty text becomes 0 here, so an unset global transaction identifier reads back as "0".
    ''' </summary>
    Public Property sidtransaccionGlobal() As String
        Get
            Return CStr(asTransacciones(IndiceItem).idtransaccionglobal)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            asTransacciones(IndiceItem).idtransaccionglobal = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' The four range properties from here keep their text exactly as given. No date parsing
    ''' happens here, so the format is whatever the caller supplies.
    ''' </summary>
    Public Property sfechaTDesde() As String
        Get
            Return asTransacciones(IndiceItem).fechaTDesde
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).fechaTDesde = value
        End Set
    End Property
    Public Property sfechatHasta() As String
        Get
            Return asTransacciones(IndiceItem).fechatHasta
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).fechatHasta = value
        End Set
    End Property
    Public Property sfechaEvDesde() As String
        Get
            Return asTransacciones(IndiceItem).fechaEvDesde
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).fechaEvDesde = value
        End Set
    End Property
    Public Property sfechaEvHasta() As String
        Get
            Return asTransacciones(IndiceItem).fechaEvHasta
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).fechaEvHasta = value
        End Set
    End Property
    ''' <summary>
    ''' Converts like pqidEvento. Its companion flag is sprovinciaNO.
    ''' </summary>
    Public Property sprovincia() As String
        Get
            Return (CStr(asTransacciones(IndiceItem).provincia))
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            asTransacciones(IndiceItem).provincia = CLng(value)
        End Set
    End Property
    Public Property sglninformador() As String
        Get
            Return asTransacciones(IndiceItem).gln_informador
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).gln_informador = value
        End Set
    End Property
    Public Property sdevento() As String
        Get
            Return asTransacciones(IndiceItem).d_evento
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).d_evento = value
        End Set
    End Property
    Public Property sdproducto() As String
        Get
            Return asTransacciones(IndiceItem).d_producto
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).d_producto = value
        End Set
    End Property
    Public Property sdagentedestino() As String
        Get
            Return asTransacciones(IndiceItem).d_agente_destino
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).d_agente_destino = value
        End Set
    End Property
    Public Property sdestadotransaccion() As String
        Get
            Return asTransacciones(IndiceItem).d_estado_transaccion
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).d_estado_transaccion = value
        End Set
    End Property
    Public Property sgtin() As String
        Get
            Return asTransacciones(IndiceItem).gtin
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).gtin = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text, with no empty-to-"0" rule, unlike the converting identifier setters.
    ''' </summary>
    Public Property sidtipotransaccion() As String
        Get
            Return asTransacciones(IndiceItem).id_tipotransaccion
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).id_tipotransaccion = value
        End Set
    End Property
    ''' <summary>
    ''' The s-prefixed NO flags from here on are independent Booleans, each written only by its own
    ''' setter.
    ''' </summary>
    Public Property sidEventoNO() As Boolean
        Get
            Return asTransacciones(IndiceItem).id_eventoNo
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).id_eventoNo = value
        End Set
    End Property

    Public Property sncantidadNO() As Boolean
        Get
            Return asTransacciones(IndiceItem).n_cantidadNo
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).n_cantidadNo = value
        End Set
    End Property

    ''' <summary>
    ''' Converts like pqidEvento, and its companion flag is spidstransacNO.
    ''' </summary>
    Public Property spidstransac() As String
        Get
            Return CStr(asTransacciones(IndiceItem).p_ids_transac)
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            asTransacciones(IndiceItem).p_ids_transac = CLng(value)
        End Set
    End Property
    Public Property scuit() As String
        Get
            Return asTransacciones(IndiceItem).cuit
        End Get
        Set(ByVal value As String)
            asTransacciones(IndiceItem).cuit = value
        End Set
    End Property
    Public Property sentransporteNO() As Boolean
        Get
            Return asTransacciones(IndiceItem).en_transporteNo
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).en_transporteNo = value
        End Set
    End Property
    Public Property sidmotivodestruccionNO() As Boolean
        Get
            Return asTransacciones(IndiceItem).id_motivo_destruccionNo
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).id_motivo_destruccionNo = value
        End Set
    End Property
    Public Property slocalidadNO() As Boolean
        Get
            Return asTransacciones(IndiceItem).localidadNo
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).localidadNo = value
        End Set
    End Property
    Public Property snumeroNO() As Boolean
        Get
            Return asTransacciones(IndiceItem).numeroNo
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).numeroNo = value
        End Set
    End Property

    Public Property sprovinciaNO() As Boolean
        Get
            Return asTransacciones(IndiceItem).provinciaNo
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).provinciaNo = value
        End Set
    End Property
    Public Property spidstransacNO() As Boolean
        Get
            Return asTransacciones(IndiceItem).p_ids_transacNo
        End Get
        Set(ByVal value As Boolean)
            asTransacciones(IndiceItem).p_ids_transacNo = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The proxy values are only stored here, with no validation. Empty or Nothing values are kept
    ''' as given.
    ''' </summary>
    Public Property ProxyUserName() As String
        Get
            Return strProxyUserName
        End Get
        Set(ByVal value As String)
            strProxyUserName = value
        End Set
    End Property

    Public Property ProxyDomain() As String
        Get
            Return strProxyDomain
        End Get
        Set(ByVal value As String)
            strProxyDomain = value
        End Set
    End Property

    Public Property ProxyHost() As String
        Get
            Return strProxyHost
        End Get
        Set(ByVal value As String)
            strProxyHost = value
        End Set
    End Property
    ''' <summary>
    ''' The port is stored as received, with no range check.
    ''' </summary>
    Public Property ProxyPort() As Integer
        Get
            Return strProxyPort
        End Get
        Set(ByVal value As Integer)
            strProxyPort = value
        End Set
    End Property

    Public Property ProxyUserPassword() As String
        Get
            Return strProxyUserPassword
        End Get
        Set(ByVal value As String)
            strProxyUserPassword = value
        End Set
    End Property

    ''' <summary>
    ''' The four file-name properties from here simply hold whatever names callers assign.
    ''' </summary>
    Public Property ArchivoXMLError() As String
        Get
            Return strArchivoXMLError
        End Get
        Set(ByVal value As String)
            strArchivoXMLError = value
        End Set
    End Property

    Public Property ArchivoXMLRecibido() As String
        Get
            Return strArchivoXMLRecibido
        End Get
        Set(ByVal value As String)
            strArchivoXMLRecibido = value
        End Set
    End Property

    Public Property ArchivoError() As String
        Get
            Return strArchivoError
        End Get
        Set(ByVal value As String)
            strArchivoError = value
        End Set
    End Property

    Public Property ArchivoXMLEnviado() As String
        Get
            Return strArchivoXMLEnviado
        End Get
        Set(ByVal value As String)
            strArchivoXMLEnviado = value
        End Set
    End Property


#Region "MANEJO DE LICENCIA"

    ''' <summary>
    ''' Both license holders are cleared first, so any failure leaves oLicencia and oLicenciaJava as
    ''' Nothing and LicenciaVersion reports 0. The reader tries LeerLicencia first, and only if that
    ''' fails tries LeerLicenciaJ, which is the one path that also fills oLicenciaJava. When both
    ''' fail, the activator's error number and message are copied. An exception instead sets error 6
    ''' with its message. The path parameter has no declared type, so it is passed on as received.
    ''' </summary>
    Public Function LeerLicencia(ByVal textoRutaArchivoLicencia) As Boolean
        Dim bRet As Boolean = False
        Me.oLicencia = Nothing
        Me.oLicenciaJava = Nothing
        Try
            Dim oLicActivador As Factura.SCActivador = New Factura.SCActivador()
            Dim bOK As Boolean
            bOK = oLicActivador.LeerLicencia(textoRutaArchivoLicencia)
            If bOK Then
                Me.oLicencia = oLicActivador.licencia
                bRet = True
            Else
                ' Reached only after the first format was rejected. A success here sets both
                ' holders, which is what lets LicenciaVersion return 2 or 3.
                bOK = oLicActivador.LeerLicenciaJ(textoRutaArchivoLicencia)
                If bOK Then
                    Me.oLicencia = oLicActivador.licencia
                    Me.oLicenciaJava = oLicActivador.licenciajava
                    bRet = True
                Else
                    Me.strUltimoMensajeError = oLicActivador.UltimoMensajeError
                    iUltimoNumeroError = oLicActivador.UltimoNumeroError
                End If
            End If
        Catch ex As Exception
            iUltimoNumeroError = 6
            Me.strUltimoMensajeError = ex.Message
        End Try
        Return bRet
    End Function
    ''' <summary>
    ''' Unlike LeerLicencia, this clears and fills only oLicencia and never touches oLicenciaJava,
    ''' so a value left there from an earlier read survives.
    ''' </summary>
    Private Function LeerLicenciaJ(ByVal textoRutaArchivoLicencia) As Boolean
        Dim bRet As Boolean = False
        Me.oLicencia = Nothing
        Try
            Dim oLicActivador As Factura.SCActivador = New Factura.SCActivador()
            Dim bOK As Boolean
            bOK = oLicActivador.LeerLicenciaJ(textoRutaArchivoLicencia)
            If bOK Then
                Me.oLicencia = oLicActivador.licencia
                bRet = True
            Else
                Me.strUltimoMensajeError = oLicActivador.UltimoMensajeError
                iUltimoNumeroError = oLicActivador.UltimoNumeroError
            End If
        Catch ex As Exception
            iUltimoNumeroError = 6
            Me.strUltimoMensajeError = ex.Message
        End Try
        Return bRet
    End Function
    Public Function ActivarLicenciaSiNoExiste(ByVal cuitTexto As String, ByVal textoRutaArchivoLicencia As String, ByVal strGMail As String, ByVal strPassword As String) As Boolean
        Dim bRet As Boolean = False
        If Me.LeerLicencia(textoRutaArchivoLicencia) Then
            ' And, not AndAlso, evaluates all three tests. This is harmless here because each
            ' property returns a default when no license is loaded.
            If Me.LicenciaCodigo = strGMail.Replace("@", ".") And Me.LicenciaDatos = cuitTexto And Me.LicenciaFechaValida(Today) Then bRet = True
        End If
        If Not bRet Then
            ' With no mail address there is nothing to activate with. Exit Function returns the
            ' default False, and the error fields still hold whatever the failed read or mismatch
            ' left there.
            If strGMail = "" Then Exit Function

            bRet = Me.ActivarLicencia(cuitTexto, textoRutaArchivoLicencia, strGMail, strPassword)
            ' A successful activation is confirmed only by rereading the license path. The result
            ' then reflects what LeerLicencia can load, and oLicencia is refreshed for the checks
            ' above.
            If bRet Then bRet = LeerLicencia(textoRutaArchivoLicencia)
        End If
        Return bRet
    End Function
    ''' <summary>
    ''' Runs four activator steps in order: connection test, permissions, activation, then license
    ''' download. The first step that fails stops the chain, copies the activator's error number,
    ''' and prefixes its message with a step label, such as "fallo permisos-". An exception sets
    ''' error 7. Success does not load the license into oLicencia, so callers read it afterwards, as
    ''' ActivarLicenciaSiNoExiste does.
    ''' </summary>
    Public Function ActivarLicencia(ByVal cuitTexto As String, ByVal textoRutaArchivoLicencia As String, ByVal strGMail As String, ByVal strPassword As String) As Boolean
        Dim bRet As Boolean = False
        Try
            Dim oLicActivador As Factura.SCActivador = New Factura.SCActivador()
            ' The mail address and password are trimmed only for this call, so surrounding spaces
            ' do not affect the connection test.
            If oLicActivador.TestConexion(strGMail.Trim, strPassword.Trim) Then
                If oLicActivador.ConectarPermisos() Then
                    If oLicActivador.activar(cuitTexto) Then
                        If oLicActivador.DescargarLicencia(cuitTexto, textoRutaArchivoLicencia) Then
                            bRet = True
                            ' Usuario reports this CUIT text from now on. It is assigned only when
                            ' all four steps succeed.
                            Me.strUsuario = cuitTexto
                        Else
                            iUltimoNumeroError = oLicActivador.UltimoNumeroError
                            strUltimoMensajeError = "fallo descargar licencia-" & oLicActivador.UltimoMensajeError
                        End If
                    Else

                        iUltimoNumeroError = oLicActivador.UltimoNumeroError
                        strUltimoMensajeError = "fallo activacion-" & oLicActivador.UltimoMensajeError

                    End If
                Else
                    iUltimoNumeroError = oLicActivador.UltimoNumeroError
                    strUltimoMensajeError = "fallo permisos-" & oLicActivador.UltimoMensajeError

                End If
            Else
                iUltimoNumeroError = oLicActivador.UltimoNumeroError
                strUltimoMensajeError = "fallo conexión-" & oLicActivador.UltimoMensajeError

            End If

        Catch ex As Exception
            iUltimoNumeroError = 7
            Me.strUltimoMensajeError = ex.Message
        End Try
        Return bRet
    End Function

    ''' <summary>
    ''' Set in this file only by a fully successful ActivarLicencia.
    ''' </summary>
    Public ReadOnly Property Usuario() As String
        Get
            Return Me.strUsuario
        End Get
    End Property

    ''' <summary>
    ''' Returns strPassword, a field separate from strMiPassword behind TPassword, so assigning
    ''' TPassword does not change it.
    ''' </summary>
    Friend ReadOnly Property Password() As String
        Get
            Return Me.strPassword
        End Get
    End Property
    Public Property TUsuario() As String
        Get
            Return strMiUsuario
        End Get
        Set(ByVal Value As String)
            strMiUsuario = Value
        End Set
    End Property
    Public Property TPassword() As String
        Get
            Return strMiPassword
        End Get
        Set(ByVal Value As String)
            strMiPassword = Value
        End Set
    End Property
    ''' <summary>
    ''' The error properties are overwritten on failure but not cleared on success. Check a method's
    ''' return value before trusting them.
    ''' </summary>
    Public ReadOnly Property UltimoMensajeError() As String
        Get
            Return strUltimoMensajeError
        End Get
    End Property
    Public ReadOnly Property UltimoNumeroError() As Integer
        Get
            Return iUltimoNumeroError
        End Get
    End Property
    Public Property Modo() As Integer
        Get
            Return Me.iModo
        End Get
        Set(ByVal Value As Integer)
            iModo = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads the file version resource of the assembly that contains this code, located through its
    ''' Location path, rather than the assembly version.
    ''' </summary>
    Public ReadOnly Property revision() As String
        Get
            Dim AssemblyLoc As String = System.Reflection.Assembly.GetExecutingAssembly().Location
            Dim myVersion As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(AssemblyLoc)
            Return myVersion.FileVersion
        End Get
    End Property
    Friend ReadOnly Property Licencia() As Factura.SClicencia
        Get
            Return Me.oLicencia
        End Get

    End Property
    ''' <summary>
    ''' True as soon as any license was loaded. It does not check dates or CUIT.
    ''' </summary>
    Public ReadOnly Property LicenciaArchivoValido() As Boolean
        Get
            If Me.oLicencia Is Nothing Then Return False
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Returns 0 when no license is loaded, 1 when only oLicencia is set, 2 when a Java-read
    ''' license has creacion equal to "hoy", and 3 for any other Java-read license. The Java check
    ''' runs first, so it takes precedence over 1.
    ''' </summary>
    Public ReadOnly Property LicenciaVersion() As Integer
        Get
            If Me.oLicenciaJava IsNot Nothing Then
                If Me.LicenciaCreacion = "hoy" Then Return 2
                Return 3
            End If
            If Me.oLicencia IsNot Nothing Then Return 1
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Empty whenever the license came from the first format or none was loaded.
    ''' </summary>
    Public ReadOnly Property LicenciaCreacion() As String
        Get
            If Me.oLicenciaJava IsNot Nothing Then Return Me.oLicenciaJava.creacion
            Return ""
        End Get
    End Property
    ''' <summary>
    ''' This is the value ActivarLicenciaSiNoExiste compares with the mail address after replacing
    ''' "@" with ".".
    ''' </summary>
    Public ReadOnly Property LicenciaCodigo() As String
        Get
            If Me.Licencia IsNot Nothing Then Return Me.Licencia.Codigo
            Return ""
        End Get
    End Property
    Public ReadOnly Property LicenciaDatos() As String
        Get
            If Me.Licencia IsNot Nothing Then Return Me.Licencia.Datos
            Return ""
        End Get
    End Property
    Public ReadOnly Property LicenciaDatosValida() As Boolean
        Get
            If Me.Licencia Is Nothing Then Return False
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Returns the fixed date 01/01/1900 when no license is loaded. Day and month are both 01, so
    ''' it parses the same whether the culture reads day or month first.
    ''' </summary>
    Public ReadOnly Property LicenciaFecha() As Date
        Get
            If Me.Licencia IsNot Nothing Then Return Me.Licencia.Fecha
            Return CDate("01/01/1900")
        End Get
    End Property
    ''' <summary>
    ''' A date is valid up to and including Hasta, compared as full Date values. Today carries a
    ''' midnight time, so a Hasta later on the same calendar day still passes. With no license, the
    ''' result is always False.
    ''' </summary>
    Public ReadOnly Property LicenciaFechaValida(ByVal dFecha As Date) As Boolean
        Get
            If Me.Licencia IsNot Nothing Then
                If dFecha > Me.Licencia.Hasta Then Return False
                Return True
            Else
                Return False
            End If

        End Get
    End Property
    Public ReadOnly Property LicenciaHasta() As Date
        Get
            If Me.Licencia IsNot Nothing Then Return Me.Licencia.Hasta
            Return CDate("01/01/1900")
        End Get

    End Property
    ''' <summary>
    ''' A loaded license formats Hasta with dashes, such as "31-12-2030", while the no-license and
    ''' exception paths return the text "01/01/1900" with slashes. Callers parsing the result must
    ''' accept both forms.
    ''' </summary>
    Public ReadOnly Property LicenciaHastaS() As String
        Get
            If Me.Licencia IsNot Nothing Then
                Try
                    Return Me.Licencia.Hasta.ToString("dd-MM-yyyy")
                Catch ex As Exception
                    Return "01/01/1900"

                End Try


            End If
            Return "01/01/1900"
        End Get
    End Property
    ''' <summary>
    ''' Returns 0 when no license is loaded, which cannot be told apart from a license whose valor
    ''' is 0.
    ''' </summary>
    Public ReadOnly Property LicenciaValor() As Integer
        Get
            If Me.Licencia IsNot Nothing Then Return Me.Licencia.valor
            Return 0
        End Get
    End Property
#End Region

End Class
