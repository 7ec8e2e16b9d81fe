Imports System
Partial Public Class Factura


    ''' <summary>
    ''' The F1DetalleTributo properties form one group over aF1DetalleTributo. Each getter and
    ''' setter touches one field of the element at (indice, IndiceItem), so a caller places both
    ''' cursors once and then sets Alic, BaseImp and Importe for that element.
    ''' </summary>
    Public Property F1DetalleTributoAlic() As Double
        Get
            ' The 2D detail arrays take indice for the first dimension and IndiceItem for the
            ' second. Both must point inside the current bounds before any read or write, or an
            ' IndexOutOfRangeException is thrown.
            F1DetalleTributoAlic = aF1DetalleTributo(indice, IndiceItem).Alic
        End Get
        Set(ByVal value As Double)
            ' Writes go straight into the element at the current cursor pair. Assigning a value
            ' never grows the array, so the bounds rule in the getter applies to writes too.
            aF1DetalleTributo(indice, IndiceItem).Alic = value
        End Set
    End Property
    ''' <summary>
    ''' When Alic, BaseImp and Importe are set one after another, indice and IndiceItem must not
    ''' move between the calls. If they do, the three values land in different elements.
    ''' </summary>
    Public Property F1DetalleTributoBaseImp() As Double
        Get
            F1DetalleTributoBaseImp = aF1DetalleTributo(indice, IndiceItem).BaseImp
        End Get
        Set(ByVal value As Double)
            aF1DetalleTributo(indice, IndiceItem).BaseImp = value
        End Set
    End Property
    ''' <summary>
    ''' Importe is stored as given and is not derived from BaseImp and Alic here. For example,
    ''' BaseImp 1000 with Alic 3 yields an Importe of 30 only if the caller writes 30 itself.
    ''' </summary>
    Public Property F1DetalleTributoImporte() As Double
        Get
            F1DetalleTributoImporte = aF1DetalleTributo(indice, IndiceItem).Importe
        End Get
        Set(ByVal value As Double)
            aF1DetalleTributo(indice, IndiceItem).Importe = value
        End Set
    End Property
    ''' <summary>
    ''' F1LimiteLote is a plain stored integer with no range check. Whatever is written, including
    ''' zero or a negative number, is returned unchanged by the getter.
    ''' </summary>
    Public Property F1LimiteLote() As Integer
        Get
            F1LimiteLote = aif1LimiteLote
        End Get
        Set(ByVal value As Integer)
            aif1LimiteLote = value
        End Set
    End Property
    ''' <summary>
    ''' The comprador group uses the same (indice, IndiceItem) pair as the tributo group. DocNro is
    ''' passed through as given, without the empty-to-"0" rule that F1DetalleActividadId applies.
    ''' </summary>
    Public Property F1DetalleCompradorDocNro() As String
        Get
            F1DetalleCompradorDocNro = aF1DetalleComprador(indice, IndiceItem).DocNro
        End Get
        Set(ByVal value As String)
            aF1DetalleComprador(indice, IndiceItem).DocNro = value
        End Set
    End Property
    ''' <summary>
    ''' The getter calls ToString on the stored id, so callers always receive text. This property
    ''' and F1DetalleActividadIdS read and write one element of aF1DetalleActividad.
    ''' </summary>
    Public Property F1DetalleActividadId() As String
        Get
            F1DetalleActividadId = aF1DetalleActividad(indice, IndiceItem).id.ToString()
        End Get
        Set(ByVal value As String)
            ' Empty input, including Nothing, is stored as "0", so after a clear the getter
            ' returns "0" rather than an empty string.
            If value = "" Then
                ' Only an empty or missing value is replaced. Text of spaces only, such as "  ",
                ' is not equal to "" and is stored as written, because nothing here trims it.
                value = "0"
            End If
            aF1DetalleActividad(indice, IndiceItem).id = value
        End Set
    End Property

    Public Property F1DetalleActividadIdS() As String
        Get
            ' Reads and writes the same element as F1DetalleActividadId, so the two names are
            ' interchangeable.
            F1DetalleActividadIdS = aF1DetalleActividad(indice, IndiceItem).id.ToString()
        End Get
        Set(ByVal value As String)
            ' This is the same empty-to-"0" rule as F1DetalleActividadId, so writing "" through
            ' either name makes the shared element read "0" from both.
            If value = "" Then
                value = "0"
            End If
            aF1DetalleActividad(indice, IndiceItem).id = value
        End Set
    End Property


    Public Property FxDetalleCompradorDocNro() As String
        Get
            ' The Fx variants ignore indice and always use row 0 of aF1DetalleComprador. When
            ' indice is 0, they read and write the same entry as the F1DetalleComprador*
            ' properties.
            FxDetalleCompradorDocNro = aF1DetalleComprador(0, IndiceItem).DocNro
        End Get
        Set(ByVal value As String)
            ' The setter also targets row 0. For example, with indice at 2, a write here changes
            ' row 0, while F1DetalleCompradorDocNro still reads and writes row 2.
            aF1DetalleComprador(0, IndiceItem).DocNro = value
        End Set
    End Property
    ''' <summary>
    ''' DocTipo is an integer on the same element as DocNro and Porcentaje, so it also depends on
    ''' both cursors being in range.
    ''' </summary>
    Public Property F1DetalleCompradorDocTipo() As Integer
        Get
            F1DetalleCompradorDocTipo = aF1DetalleComprador(indice, IndiceItem).DocTipo
        End Get
        Set(ByVal value As Integer)
            aF1DetalleComprador(indice, IndiceItem).DocTipo = value
        End Set
    End Property
    Public Property FxDetalleCompradorDocTipo() As Integer
        Get
            FxDetalleCompradorDocTipo = aF1DetalleComprador(0, IndiceItem).DocTipo
        End Get
        Set(ByVal value As Integer)
            ' As with the other Fx setters, this write lands in row 0 whatever the value of
            ' indice.
            aF1DetalleComprador(0, IndiceItem).DocTipo = value
        End Set
    End Property
    ''' <summary>
    ''' Each element's Porcentaje is stored as given. These properties do not sum or check the
    ''' percentages across IndiceItem positions.
    ''' </summary>
    Public Property F1DetalleCompradorPorcentaje() As Double
        Get
            F1DetalleCompradorPorcentaje = aF1DetalleComprador(indice, IndiceItem).Porcentaje
        End Get
        Set(ByVal value As Double)
            aF1DetalleComprador(indice, IndiceItem).Porcentaje = value
        End Set
    End Property
    Public Property FxDetalleCompradorPorcentaje() As Double
        Get
            FxDetalleCompradorPorcentaje = aF1DetalleComprador(0, IndiceItem).Porcentaje
        End Get
        Set(ByVal value As Double)
            aF1DetalleComprador(0, IndiceItem).Porcentaje = value
        End Set
    End Property
    ''' <summary>
    ''' The IVA detail group addresses aF1DetalleIva with the same indice and IndiceItem pair, so
    ''' moving either cursor for another group also moves the element used here.
    ''' </summary>
    Public Property F1DetalleIvaId() As Integer
        Get
            F1DetalleIvaId = aF1DetalleIva(indice, IndiceItem).id
        End Get
        Set(ByVal value As Integer)
            aF1DetalleIva(indice, IndiceItem).id = value
        End Set

    End Property
    ''' <summary>
    ''' BaseImp and Importe of an IVA element are separate stored values. Neither one is computed
    ''' from the other or from id by these properties.
    ''' </summary>
    Public Property F1DetalleIvaBaseImp() As Double
        Get
            F1DetalleIvaBaseImp = aF1DetalleIva(indice, IndiceItem).BaseImp
        End Get
        Set(ByVal value As Double)
            aF1DetalleIva(indice, IndiceItem).BaseImp = value
        End Set
    End Property
    ''' <summary>
    ''' The amount is returned exactly as last written. If nothing has been written for this element
    ''' yet, the getter returns whatever the element currently holds.
    ''' </summary>
    Public Property F1DetalleIvaImporte() As Double
        Get
            F1DetalleIvaImporte = aF1DetalleIva(indice, IndiceItem).Importe
        End Get
        Set(ByVal value As Double)
            aF1DetalleIva(indice, IndiceItem).Importe = value
        End Set
    End Property
    ''' <summary>
    ''' The opcional group holds an id and a valor as text, addressed by (indice, IndiceItem).
    ''' Neither of them is mapped from empty to "0".
    ''' </summary>
    Public Property F1DetalleOpcionalId() As String
        Get
            F1DetalleOpcionalId = aF1DetalleOpcional(indice, IndiceItem).id
        End Get
        Set(ByVal value As String)
            aF1DetalleOpcional(indice, IndiceItem).id = value
        End Set
    End Property
    Public Property bDetalleOpcionalId() As String
        Get
            ' The b variants likewise fix the first index at 0 and share storage with the
            ' F1DetalleOpcional* properties.
            bDetalleOpcionalId = aF1DetalleOpcional(0, IndiceItem).id
        End Get
        Set(ByVal value As String)
            ' For example, with indice at 1, this write changes row 0, so bDetalleOpcionalId and
            ' F1DetalleOpcionalId then report different elements.
            aF1DetalleOpcional(0, IndiceItem).id = value
        End Set
    End Property
    ''' <summary>
    ''' valor has no conversion or default, so an empty string or Nothing is stored as written.
    ''' </summary>
    Public Property F1DetalleOpcionalValor() As String
        Get
            F1DetalleOpcionalValor = aF1DetalleOpcional(indice, IndiceItem).valor
        End Get
        Set(ByVal value As String)
            aF1DetalleOpcional(indice, IndiceItem).valor = value
        End Set
    End Property
    Public Property bDetalleOpcionalValor() As String
        Get
            bDetalleOpcionalValor = aF1DetalleOpcional(0, IndiceItem).valor
        End Get
        Set(ByVal value As String)
            aF1DetalleOpcional(0, IndiceItem).valor = value
        End Set
    End Property
    ''' <summary>
    ''' The getter passes the stored value through ToString, so the property always yields text, and
    ''' after a clear that text is "0".
    ''' </summary>
    Public Property fxCodigoAutorizacion() As String
        Get
            fxCodigoAutorizacion = lfxCodigoAutorizacion.ToString()
        End Get
        Set(ByVal value As String)
            ' Empty or Nothing is stored as "0", so the getter returns "0" after a clear.
            If value = "" Then
                value = "0"
            End If
            lfxCodigoAutorizacion = value
        End Set
    End Property

    Public Property fxQrArchivo() As String
        Get
            ' The fx and b QR settings are kept in separate fields, so setting one group never
            ' changes the other.
            fxQrArchivo = strfxQRArchivo
        End Get
        Set(ByVal value As String)
            strfxQRArchivo = value
        End Set
    End Property
    Public Property bQrArchivo() As String
        Get
            bQrArchivo = strbQRArchivo
        End Get
        Set(ByVal value As String)
            strbQRArchivo = value
        End Set
    End Property
    ''' <summary>
    ''' Resolution, format and tolerance are plain integers for each of the fx and b groups. No
    ''' range or meaning is checked here, so any value written is read back unchanged.
    ''' </summary>
    Public Property fxQrResolucion() As Integer
        Get
            fxQrResolucion = ifxqrresolucion
        End Get
        Set(ByVal value As Integer)
            ifxqrresolucion = value
        End Set
    End Property
    Public Property bQrResolucion() As Integer
        Get
            bQrResolucion = ibqrresolucion
        End Get
        Set(ByVal value As Integer)
            ibqrresolucion = value
        End Set
    End Property
    ''' <summary>
    ''' fxQrFormato and bQrFormato have separate fields, so a format chosen for one group does not
    ''' carry over to the other.
    ''' </summary>
    Public Property fxQrFormato() As Integer
        Get
            fxQrFormato = ifxqrformato
        End Get
        Set(ByVal value As Integer)
            ifxqrformato = value
        End Set
    End Property
    Public Property bQrFormato() As Integer
        Get
            bQrFormato = ibqrformato
        End Get
        Set(ByVal value As Integer)
            ibqrformato = value
        End Set
    End Property
    ''' <summary>
    ''' Tolerance, like the other QR settings, has no default set in these properties. The getter
    ''' returns whatever the field holds until a value is written.
    ''' </summary>
    Public Property fxQrTolerancia() As Integer
        Get
            fxQrTolerancia = ifxqrtolerancia
        End Get
        Set(ByVal value As Integer)
            ifxqrtolerancia = value
        End Set
    End Property

    Public Property bQrTolerancia() As Integer
        Get
            bQrTolerancia = ibqrtolerancia
        End Get
        Set(ByVal value As Integer)
            ibqrtolerancia = value
        End Set
    End Property
    ''' <summary>
    ''' Each NO property is a Boolean front for a fxNoEspecificar call keyed by the field name. The
    ''' property keeps no state of its own, so reading it after writing True returns whatever
    ''' fxNoEspecificar reports for mode 2.
    ''' </summary>
    Public Property fxCodigoAutorizacionNO() As Boolean
        Get
            ' The getter passes mode 2 and returns the result as a Boolean. The setter passes 0
            ' for True and 1 for False. The key "CodigoAutorizacion" must be spelled identically
            ' in all three calls, or reading and writing would address different entries.
            fxCodigoAutorizacionNO = fxNoEspecificar("CodigoAutorizacion", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("CodigoAutorizacion", 0)
            Else
                fxNoEspecificar("CodigoAutorizacion", 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text is stored as given here, and padding happens only through fxCodigoMonedaS. For example,
    ''' setting "1" through this property keeps "1", not "001".
    ''' </summary>
    Public Property fxCodigoMoneda() As String
        Get
            fxCodigoMoneda = strfxCodigoMoneda
        End Get
        Set(ByVal value As String)
            strfxCodigoMoneda = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns fxCodigoMoneda unchanged. A code written directly through fxCodigoMoneda
    ''' therefore comes back unpadded from this property as well.
    ''' </summary>
    Public Property fxCodigoMonedaS() As String
        Get
            Return fxCodigoMoneda
        End Get
        Set(ByVal value As String)
            ' Trims, then left-pads with zeros up to three characters. Two passes cover inputs of
            ' one or two characters: "1" becomes "001" and " 12 " becomes "012". Three-character
            ' and longer codes pass through unchanged and are never truncated. Empty input becomes
            ' "00", not three characters, and Nothing throws at Trim.
            Dim codigoMoneda As String = value.Trim()
            If codigoMoneda.Length < 3 Then
                codigoMoneda = "0" + codigoMoneda
            End If
            If codigoMoneda.Length < 3 Then
                codigoMoneda = "0" + codigoMoneda
            End If
            ' Writes through fxCodigoMoneda, so both properties share strfxCodigoMoneda and the
            ' getter above returns the padded text.
            fxCodigoMoneda = codigoMoneda
        End Set
    End Property

    ''' <summary>
    ''' Observations are stored as given, with no trimming, length limit or empty-text default.
    ''' </summary>
    Public Property fxObservaciones() As String
        Get
            fxObservaciones = strfxObservaciones
        End Get
        Set(ByVal value As String)
            strfxObservaciones = value
        End Set
    End Property
    ''' <summary>
    ''' The getter calls ToString on the stored number text, so a cleared document number reads back
    ''' as "0".
    ''' </summary>
    Public Property fxNumeroDocumento() As String
        Get
            fxNumeroDocumento = lfxNumeroDocumento.ToString()
        End Get
        Set(ByVal value As String)
            ' Empty or Nothing is stored as "0", so the getter returns "0" after a clear.
            If value = "" Then
                value = "0"
            End If
            lfxNumeroDocumento = value
        End Set
    End Property

    ''' <summary>
    ''' The receiver's IVA condition is a plain integer, stored and returned with no check of its
    ''' value.
    ''' </summary>
    Public Property fxCondicionIvaReceptor() As Integer
        Get
            fxCondicionIvaReceptor = nfxcondicionivareceptor
        End Get
        Set(ByVal value As Integer)
            nfxcondicionivareceptor = value
        End Set
    End Property

    ''' <summary>
    ''' fxNumeroPuntoVenta and fxNumeroPuntoVentaS share ifxPuntoVenta. For example, setting the S
    ''' property to "5" makes this property return 5.
    ''' </summary>
    Public Property fxNumeroPuntoVenta() As Integer
        Get
            fxNumeroPuntoVenta = ifxPuntoVenta
        End Get
        Set(ByVal value As Integer)
            ifxPuntoVenta = value
        End Set
    End Property
    Public Property fxNumeroPuntoVentaS() As String
        Get
            fxNumeroPuntoVentaS = ifxPuntoVenta.ToString()
        End Get
        Set(ByVal value As String)
            ' Empty or Nothing becomes zero. Other text goes through VB's implicit conversion into
            ' the same field that fxNumeroPuntoVenta uses.
            If value = "" Then
                ' For example, writing "" or Nothing sets the point of sale to 0, and the S getter
                ' then returns "0".
                value = "0"
            End If
            ' Text that is not numeric, such as "A1", cannot be converted implicitly. VB throws
            ' InvalidCastException, and ifxPuntoVenta keeps its previous value.
            ifxPuntoVenta = value
        End Set
    End Property

    ''' <summary>
    ''' Passing Nothing as the provider makes ParseExact use the current culture, and the getter's
    ''' ToString uses the same culture. A value written in yyyyMMdd form therefore reads back as the
    ''' same eight digits.
    ''' </summary>
    Public Property fxFechaEmision() As String
        Get
            fxFechaEmision = dfxFechaEmision.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            ' Nothing compares equal to "" in VB, so a missing value also takes the fixed default
            ' below.
            If value = "" Then
                ' The default parses to the first day of 2001. The getter then returns "20010101",
                ' which cannot be told apart from a caller who set that text explicitly.
                value = "20010101"
            End If
            ' Any text other than the default must be exactly eight digits in yyyyMMdd order, or
            ' ParseExact throws FormatException and the stored date stays as it was. The getter
            ' always returns the same eight-digit form.
            dfxFechaEmision = DateTime.ParseExact(value, "yyyyMMdd", Nothing)


        End Set
    End Property
    ''' <summary>
    ''' Each date property has a matching NO flag, whose key is the property name without the fx
    ''' prefix.
    ''' </summary>
    Public Property fxFechaEmisionNO() As Boolean
        Get
            ' Same 2/0/1 pattern as fxCodigoAutorizacionNO, under the key "FechaEmision".
            fxFechaEmisionNO = fxNoEspecificar("FechaEmision", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("FechaEmision", 0)
            Else
                fxNoEspecificar("FechaEmision", 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the end of the service period. Its start is held separately in
    ''' dfxFechaServicioDesde, and these properties do not check that the start comes before the
    ''' end.
    ''' </summary>
    Public Property fxFechaServicioHasta() As String
        Get
            fxFechaServicioHasta = dfxFechaServicioHasta.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            If value = "" Then
                ' The same fixed default is used by every date setter in this file, so an empty
                ' start and an empty end both give one and the same date.
                value = "20010101"
            End If
            ' Same parsing rule as fxFechaEmision: empty or Nothing gives the default, and any
            ' other text must be yyyyMMdd.
            dfxFechaServicioHasta = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
        End Set
    End Property
    ''' <summary>
    ''' The key "FechaServicioHasta" drops the fx prefix, as the other flag keys here do. The only
    ''' key in this file that keeps its prefix is the one in fxComprobanteAsosiadoCUITNO.
    ''' </summary>
    Public Property fxFechaServicioHastaNO() As Boolean
        Get
            fxFechaServicioHastaNO = fxNoEspecificar("FechaServicioHasta", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("FechaServicioHasta", 0)
            Else
                fxNoEspecificar("FechaServicioHasta", 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The due-date property follows the same string-in, yyyyMMdd-out contract as the other date
    ''' properties.
    ''' </summary>
    Public Property fxFechaVencimiento() As String
        Get
            fxFechaVencimiento = dfxFechaVencimiento.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            If value = "" Then
                ' Text with separators, such as the default written with dashes, does not match
                ' the pattern, and ParseExact throws. Only eight bare digits or empty input
                ' succeed.
                value = "20010101"
            End If

            ' Same parsing rule as fxFechaEmision.
            dfxFechaVencimiento = DateTime.ParseExact(value, "yyyyMMdd", Nothing)

        End Set
    End Property
    ''' <summary>
    ''' The key "FechaVencimiento" is distinct from "FechaVencimientoPago" below, so the two
    ''' due-date flags are independent.
    ''' </summary>
    Public Property fxFechaVencimientoNO() As Boolean
        Get
            fxFechaVencimientoNO = fxNoEspecificar("FechaVencimiento", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("FechaVencimiento", 0)
            Else
                fxNoEspecificar("FechaVencimiento", 1)
            End If
        End Set
    End Property


    ''' <summary>
    ''' This payment due date has its own field, separate from dfxFechaVencimiento, so setting one
    ''' leaves the other unchanged.
    ''' </summary>
    Public Property fxFechaVencimientoPago() As String
        Get
            fxFechaVencimientoPago = dfxFechaVencimientoPago.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "20010101"
            End If
            ' Same parsing rule as fxFechaEmision.
            dfxFechaVencimientoPago = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
        End Set
    End Property
    ''' <summary>
    ''' The key must match the getter call and both setter calls exactly, or reading and writing
    ''' would address different entries.
    ''' </summary>
    Public Property fxFechaVencimientoPagoNO() As Boolean
        Get
            fxFechaVencimientoPagoNO = fxNoEspecificar("FechaVencimientoPago", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("FechaVencimientoPago", 0)
            Else
                fxNoEspecificar("FechaVencimientoPago", 1)
            End If
        End Set
    End Property

    Public Property fxFechaHoraGen() As String
        Get
            ' VB names are case-insensitive, so dfxFEchaHoraGen here and dfxFechaHoraGen in the
            ' setter are the same field. Only the date is kept: the setter parses yyyyMMdd and the
            ' getter formats the same pattern, so a time of day never survives.
            fxFechaHoraGen = dfxFEchaHoraGen.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "20010101"
            End If

            ' Same parsing rule as fxFechaEmision. This is the field the getter reads under its
            ' other capitalisation.
            dfxFechaHoraGen = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
        End Set
    End Property
    ''' <summary>
    ''' The property name starts with a lower-case f, but VB names are case-insensitive, and the key
    ''' passed along is "FechaHoraGen".
    ''' </summary>
    Public Property fxfechaHoraGenNO() As Boolean
        Get
            fxfechaHoraGenNO = fxNoEspecificar("FechaHoraGen", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("FechaHoraGen", 0)
            Else
                fxNoEspecificar("FechaHoraGen", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The start of the service period is parsed under the same rule as the other dates, and the
    ''' getter returns the yyyyMMdd form.
    ''' </summary>
    Public Property fxFechaServicioDesde() As String
        Get
            fxFechaServicioDesde = dfxFechaServicioDesde.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "20010101"
            End If
            ' Same parsing rule as fxFechaEmision.
            dfxFechaServicioDesde = DateTime.ParseExact(value, "yyyyMMdd", Nothing)

        End Set
    End Property
    ''' <summary>
    ''' Writing True sends mode 0 and writing False sends mode 1 for the key "FechaServicioDesde".
    ''' </summary>
    Public Property fxFechaServicioDesdeNO() As Boolean
        Get
            fxFechaServicioDesdeNO = fxNoEspecificar("FechaServicioDesde", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("FechaServicioDesde", 0)
            Else
                fxNoEspecificar("FechaServicioDesde", 1)

            End If
        End Set
    End Property

    ''' <summary>
    ''' The concept code is a plain integer with no validation in this property.
    ''' </summary>
    Public Property fxCodigoConcepto() As Integer
        Get
            fxCodigoConcepto = ifxCodigoConcepto
        End Get
        Set(ByVal value As Integer)

            ifxCodigoConcepto = value
        End Set
    End Property

    ''' <summary>
    ''' The voucher type code is stored and returned unchanged, and it has no NO flag among these
    ''' properties.
    ''' </summary>
    Public Property fxCodigoTipoComprobante() As Integer
        Get
            fxCodigoTipoComprobante = ifxCodigoTipoComprobante
        End Get
        Set(ByVal value As Integer)
            ifxCodigoTipoComprobante = value
        End Set
    End Property
    Public Property fxCodigoTipoAutorizacionNO() As Boolean
        Get
            ' Same 2/0/1 pattern, under the key "CodigoTipoAutorizacion".
            fxCodigoTipoAutorizacionNO = fxNoEspecificar("CodigoTipoAutorizacion", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("CodigoTipoAutorizacion", 0)
            Else
                fxNoEspecificar("CodigoTipoAutorizacion", 1)
            End If

        End Set
    End Property
    ''' <summary>
    ''' The document type code pairs with fxCodigoTipoDocumentoNO below, which uses the key
    ''' "CodigoTipoDocumento".
    ''' </summary>
    Public Property fxCodigoTipoDocumento() As Integer
        Get
            fxCodigoTipoDocumento = ifxCodigoTipoDocumento
        End Get
        Set(ByVal value As Integer)
            ifxCodigoTipoDocumento = value
        End Set
    End Property
    Public Property fxCodigoTipoDocumentoNO() As Boolean
        Get
            fxCodigoTipoDocumentoNO = fxNoEspecificar("CodigoTipoDocumento", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("CodigoTipoDocumento", 0)
            Else
                fxNoEspecificar("CodigoTipoDocumento", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' This is exposed as a String property over ifxCodigoTipoAutorizacion. Its flag is
    ''' fxCodigoTipoAutorizacionNO above.
    ''' </summary>
    Public Property fxCodigoTipoAutorizacion() As String
        Get
            fxCodigoTipoAutorizacion = ifxCodigoTipoAutorizacion
        End Get
        Set(ByVal value As String)
            ifxCodigoTipoAutorizacion = value
        End Set
    End Property
    ''' <summary>
    ''' The exchange rate is exposed as a Double and passed to and from ifxCotizacionMoneda with no
    ''' rounding in this property.
    ''' </summary>
    Public Property fxCotizacionMoneda() As Double
        Get
            fxCotizacionMoneda = ifxCotizacionMoneda
        End Get
        Set(ByVal value As Double)
            ifxCotizacionMoneda = value
        End Set
    End Property

    ''' <summary>
    ''' The text is stored and returned as given, with no conversion or default.
    ''' </summary>
    Public Property fxCanMisMonExt() As String
        Get
            fxCanMisMonExt = strCanMisMonExt
        End Get
        Set(ByVal value As String)
            strCanMisMonExt = value
        End Set
    End Property

    ''' <summary>
    ''' The amount properties are independent fields. For example, setting fxImporteGravado to 100
    ''' and fxImporteExento to 20 does not change fxImporteTotal, which holds only what was last
    ''' written to it.
    ''' </summary>
    Public Property fxImporteExento() As Double
        Get
            fxImporteExento = nfxImporteExento
        End Get
        Set(ByVal value As Double)
            nfxImporteExento = value
        End Set
    End Property
    ''' <summary>
    ''' This QR setting exists only for the fx group. Among these properties there is no b
    ''' counterpart, and it is text rather than an integer.
    ''' </summary>
    Public Property fxqrTipoCodigo() As String
        Get
            fxqrTipoCodigo = strfxqrTipoCodigo

        End Get
        Set(ByVal value As String)
            strfxqrTipoCodigo = value
        End Set
    End Property
    ''' <summary>
    ''' The flag key "ImporteExento" matches the property name without the fx prefix.
    ''' </summary>
    Public Property fxImporteExentoNO() As Boolean
        Get
            fxImporteExentoNO = fxNoEspecificar("ImporteExento", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("ImporteExento", 0)
            Else
                fxNoEspecificar("ImporteExento", 1)

            End If
        End Set
    End Property
    ''' <summary>
    ''' The taxed amount is stored as given. It is not derived from the items or from the IVA
    ''' subtotals.
    ''' </summary>
    Public Property fxImporteGravado() As Double
        Get
            fxImporteGravado = nfxImporteGravado
        End Get
        Set(ByVal value As Double)
            nfxImporteGravado = value
        End Set
    End Property
    Public Property fxImporteGravadoNO() As Boolean
        Get
            fxImporteGravadoNO = fxNoEspecificar("ImporteGravado", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("ImporteGravado", 0)
            Else
                fxNoEspecificar("ImporteGravado", 1)

            End If
        End Set
    End Property

    ''' <summary>
    ''' The non-taxed amount is an independent stored Double.
    ''' </summary>
    Public Property fxImporteNoGravado() As Double
        Get
            fxImporteNoGravado = nfxImporteNoGravado
        End Get
        Set(ByVal value As Double)
            nfxImporteNoGravado = value
        End Set
    End Property
    Public Property fxImporteNoGravadoNO() As Boolean
        Get
            fxImporteNoGravadoNO = fxNoEspecificar("ImporteNoGravado", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("ImporteNoGravado", 0)
            Else
                fxNoEspecificar("ImporteNoGravado", 1)

            End If
        End Set
    End Property
    ''' <summary>
    ''' The amount is not derived from the aFxOtrosTributos entries here. For example, two entries
    ''' with importe 5 each do not make this property return 10.
    ''' </summary>
    Public Property fxImporteOtrosTributos() As Double
        Get
            fxImporteOtrosTributos = nfxImporteOtrosTributos
        End Get
        Set(ByVal value As Double)
            nfxImporteOtrosTributos = value
        End Set
    End Property

    Public Property fxImporteOtrosTributosNO() As Boolean
        Get
            fxImporteOtrosTributosNO = fxNoEspecificar("ImporteOtrosTributos", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("ImporteOtrosTributos", 0)
            Else
                fxNoEspecificar("ImporteOtrosTributos", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' This flag uses the key "NumeroDocumento" with the same 2/0/1 modes as the other header
    ''' flags.
    ''' </summary>
    Public Property fxNumeroDocumentoNO() As Boolean
        Get
            fxNumeroDocumentoNO = fxNoEspecificar("NumeroDocumento", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificar("NumeroDocumento", 0)
            Else
                fxNoEspecificar("NumeroDocumento", 1)

            End If
        End Set
    End Property
    ''' <summary>
    ''' The subtotal is stored independently of the item amounts and of fxImporteTotal.
    ''' </summary>
    Public Property fxImporteSubTotal() As Double
        Get
            fxImporteSubTotal = nfxImporteSubtotal
        End Get
        Set(ByVal value As Double)
            nfxImporteSubtotal = value
        End Set
    End Property

    ''' <summary>
    ''' The total is written by the caller, and no setter in this file adds up the other amounts
    ''' into it.
    ''' </summary>
    Public Property fxImporteTotal() As Double
        Get
            fxImporteTotal = nfxImporteTotal
        End Get
        Set(ByVal value As Double)
            nfxImporteTotal = value
        End Set
    End Property

    ''' <summary>
    ''' fxNumeroComprobante and fxNumeroComprobanteS share lfxNumeroComprobante. For example,
    ''' setting the S property to "42" makes this property return 42.
    ''' </summary>
    Public Property fxNumeroComprobante() As Integer
        Get
            fxNumeroComprobante = lfxNumeroComprobante
        End Get
        Set(ByVal value As Integer)
            lfxNumeroComprobante = value
        End Set
    End Property

    Public Property fxComprobanteAsociadoPeridoFechaDesde() As String
        Get
            ' The Perido and Periodo spellings both exist and read and write the same two fields,
            ' so a value set through one is seen through the other.
            fxComprobanteAsociadoPeridoFechaDesde = strfxComprobanteAsociadoFechaDesde
        End Get
        Set(ByVal value As String)
            strfxComprobanteAsociadoFechaDesde = value
        End Set
    End Property
    ''' <summary>
    ''' The period dates of associated vouchers are plain strings. Unlike fxFechaEmision, they are
    ''' not parsed as yyyyMMdd, so any text is accepted and returned unchanged.
    ''' </summary>
    Public Property fxComprobanteAsociadoPeridoFechaHasta() As String
        Get
            fxComprobanteAsociadoPeridoFechaHasta = strfxComprobanteAsociadoFechaHasta
        End Get
        Set(ByVal value As String)
            strfxComprobanteAsociadoFechaHasta = value

        End Set
    End Property

    ''' <summary>
    ''' Same storage as the Perido properties above.
    ''' </summary>
    Public Property fxComprobanteAsociadoPeriodoFechaDesde() As String
        Get
            fxComprobanteAsociadoPeriodoFechaDesde = strfxComprobanteAsociadoFechaDesde
        End Get
        Set(ByVal value As String)
            strfxComprobanteAsociadoFechaDesde = value
        End Set
    End Property
    Public Property fxComprobanteAsociadoPeriodoFechaHasta() As String
        Get
            fxComprobanteAsociadoPeriodoFechaHasta = strfxComprobanteAsociadoFechaHasta
        End Get
        Set(ByVal value As String)
            strfxComprobanteAsociadoFechaHasta = value

        End Set
    End Property

    Public Property fxNumeroComprobanteS() As String
        Get

            ' The getter returns the decimal text of the shared number. For example, 42 gives
            ' "42", with no zero padding.
            fxNumeroComprobanteS = lfxNumeroComprobante.ToString

        End Get
        Set(ByVal value As String)
            ' The string goes through VB's implicit conversion into the same field as
            ' fxNumeroComprobante. The getter returns its decimal text.
            lfxNumeroComprobante = value
        End Set
    End Property

    Public Property fxComprobanteAsosiadoCodigoTipoComprobante() As Integer
        Get

            ' All fxComprobanteAsosiado* properties index aFxComprobantesAsociados by
            ' fxIndiceItem, which must lie between 0 and fxComprobantesAsociadosItemCantidad - 1.
            fxComprobanteAsosiadoCodigoTipoComprobante = aFxComprobantesAsociados(fxIndiceItem).codigoTipoComprobante

        End Get
        Set(ByVal value As Integer)
            ' The write goes into the element at fxIndiceItem in the current array. Once
            ' fxComprobantesAsociadosItemCantidad is set again, the value is lost.
            aFxComprobantesAsociados(fxIndiceItem).codigoTipoComprobante = value

        End Set
    End Property
    ''' <summary>
    ''' The CUIT is stored as text. Its flag, fxComprobanteAsosiadoCUITNO, goes through
    ''' fxNoEspecificarItemAsociado rather than fxNoEspecificar.
    ''' </summary>
    Public Property fxComprobanteAsosiadoCUIT() As String
        Get

            fxComprobanteAsosiadoCUIT = aFxComprobantesAsociados(fxIndiceItem).cuit

        End Get
        Set(ByVal value As String)
            aFxComprobantesAsociados(fxIndiceItem).cuit = value
        End Set
    End Property
    ''' <summary>
    ''' The number and its S variant read and write the same numeroComprobante of the current
    ''' associated voucher.
    ''' </summary>
    Public Property fxComprobanteAsosiadoNumeroComprobante() As Integer
        Get

            fxComprobanteAsosiadoNumeroComprobante = aFxComprobantesAsociados(fxIndiceItem).numeroComprobante

        End Get
        Set(ByVal value As Integer)
            aFxComprobantesAsociados(fxIndiceItem).numeroComprobante = value
        End Set
    End Property
    Public Property fxComprobanteAsosiadoNumeroComprobanteS() As String
        Get

            ' The getter converts the stored number to decimal text, for example 7 to "7".
            fxComprobanteAsosiadoNumeroComprobanteS = aFxComprobantesAsociados(fxIndiceItem).numeroComprobante.ToString

        End Get
        Set(ByVal value As String)
            ' The string goes through VB's implicit conversion into the same numeroComprobante as
            ' fxComprobanteAsosiadoNumeroComprobante.
            aFxComprobantesAsociados(fxIndiceItem).numeroComprobante = value
        End Set
    End Property
    ''' <summary>
    ''' The point of sale of the associated voucher is kept per element, apart from the header's
    ''' fxNumeroPuntoVenta.
    ''' </summary>
    Public Property fxComprobanteAsosiadoNumeroPuntoVenta() As Integer
        Get

            fxComprobanteAsosiadoNumeroPuntoVenta = aFxComprobantesAsociados(fxIndiceItem).numeroPuntoVenta

        End Get
        Set(ByVal value As Integer)
            aFxComprobantesAsociados(fxIndiceItem).numeroPuntoVenta = value
        End Set
    End Property

    Public Property fxComprobantesAsociadosItemCantidad() As Integer
        Get
            fxComprobantesAsociadosItemCantidad = ifxComprobantesAsociadosItemCantidad
        End Get
        Set(ByVal value As Integer)
            ' The getter returns this stored count, for example 3, while the rebuilt array has
            ' indices 0 to 2.
            ifxComprobantesAsociadosItemCantidad = value
            ' ReDim without Preserve builds a new array, so every entry filled before is lost,
            ' even when the count is set to the value it already has. Set the count first, then
            ' move fxIndiceItem from 0 to count - 1 and fill each entry. A count of 0 leaves an
            ' empty array, and a negative count throws.
            ReDim Me.aFxComprobantesAsociados(value - 1)
        End Set
    End Property
    Public Property fxItemsItemCantidad() As Integer
        Get
            fxItemsItemCantidad = ifxItemsCantidad
        End Get
        Set(ByVal value As Integer)
            ' For example, with a count of 2, aFxItems gets indices 0 and 1, and any fxItem*
            ' property then throws while fxIndiceItem is 2.
            ifxItemsCantidad = value
            ' Same rule for line items: setting the count again discards every item already loaded
            ' through the fxItem* properties.
            ReDim Me.aFxItems(value - 1)
        End Set
    End Property
    Public Property fxCAEAItemCantidad() As Integer
        Get
            fxCAEAItemCantidad = ifxCAEAItemCantidad
        End Get
        Set(ByVal value As Integer)
            ' The count is kept in ifxCAEAItemCantidad and returned by the getter. The array
            ' rebuilt from it has count - 1 as its upper bound.
            ifxCAEAItemCantidad = value
            ' Same rule for aFxCAEAs: resetting the count clears all of its entries.
            ReDim Me.aFxCAEAs(value - 1)
        End Set
    End Property
    Public Property fxOtrosTributosItemCantidad() As Integer
        Get
            fxOtrosTributosItemCantidad = ifxOtrosTributosItemCantidad
        End Get
        Set(ByVal value As Integer)
            ' A count of 0 leaves no element, so every fxOtrosTributos* property throws until the
            ' count is set to at least 1.
            ifxOtrosTributosItemCantidad = value
            ' Same rule for other taxes: resetting the count clears every entry filled through the
            ' fxOtrosTributos* properties.
            ReDim Me.aFxOtrosTributos(value - 1)
        End Set
    End Property
    Public Property fxDatosAdicionalesItemCantidad() As Integer
        Get
            fxDatosAdicionalesItemCantidad = ifxDatosAdicionalesItemCantidad
        End Get
        Set(ByVal value As Integer)
            ' The list holds c1 to c6 and t1 for each element, read through the
            ' fxDatosAdicionales* properties at fxIndiceItem.
            ifxDatosAdicionalesItemCantidad = value
            ' Same rule for aFxDatosAdicionales. The separate axDatosAdicionales list is not
            ' touched here.
            ReDim Me.aFxDatosAdicionales(value - 1)

        End Set
    End Property
    Public Property xDatosAdicionalesItemCantidad() As Integer
        Get
            xDatosAdicionalesItemCantidad = ixDatosAdicionalesItemCantidad
        End Get
        Set(ByVal value As Integer)
            ' Elements of this list are reached through xIndiceItem, which must stay below this
            ' count.
            ixDatosAdicionalesItemCantidad = value
            ' Same rule for axDatosAdicionales. aFxDatosAdicionales keeps its contents.
            ReDim Me.axDatosAdicionales(value - 1)

        End Set
    End Property

    Public Property fxSubTotalesItemCantidad() As Integer
        Get
            ' The public name says SubTotales, but the backing count and array are the Iva ones.
            ' This count sizes aFxSubTotalesIva, which is read and written through
            ' fxSubTotalesIva*.
            fxSubTotalesItemCantidad = ifxSubTotalesIvaItemCantidad
        End Get
        Set(ByVal value As Integer)
            ifxSubTotalesIvaItemCantidad = value
            ' For example, a count of 3 gives aFxSubTotalesIva the indices 0 to 2 for
            ' fxSubTotalesIvaCodigo and fxSubTotalesIvaImporte.
            ReDim Me.aFxSubTotalesIva(value - 1)

        End Set
    End Property


    Public Property fxItemCantidad() As Double
        Get

            ' fxIndiceItem is one cursor shared by items, associated vouchers, other taxes, IVA
            ' subtotals and aFxDatosAdicionales. Move it before switching to another list, and
            ' keep it below that list's count.
            fxItemCantidad = aFxItems(fxIndiceItem).cantidad

        End Get
        Set(ByVal value As Double)
            ' The quantity is a Double, so fractional amounts such as 1.5 are kept. Nothing here
            ' recomputes the item amount from it.
            aFxItems(fxIndiceItem).cantidad = value
        End Set
    End Property
    Public Property fxItemCantidadNO() As Boolean
        Get
            ' Item-level flags go through fxNoEspecificarItem with the same pattern: 2 to read, 0
            ' for True, 1 for False. No item index is passed from here.
            fxItemCantidadNO = fxNoEspecificarItem("ItemCantidad", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificarItem("ItemCantidad", 0)
            Else
                fxNoEspecificarItem("ItemCantidad", 1)

            End If
        End Set
    End Property
    ''' <summary>
    ''' The flag key "ItemImporteBonificacion" is passed to fxNoEspecificarItem with the same modes
    ''' as the other item flags.
    ''' </summary>
    Public Property fxItemImporteBonificacionNO() As Boolean
        Get
            fxItemImporteBonificacionNO = fxNoEspecificarItem("ItemImporteBonificacion", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificarItem("ItemImporteBonificacion", 0)
            Else
                fxNoEspecificarItem("ItemImporteBonificacion", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The element field is named importeBonifacion, so renaming the field means changing both the
    ''' getter and the setter lines.
    ''' </summary>
    Public Property fxItemImporteBonificacion() As Double
        Get
            fxItemImporteBonificacion = aFxItems(fxIndiceItem).importeBonifacion
        End Get
        Set(ByVal value As Double)
            aFxItems(fxIndiceItem).importeBonifacion = value
        End Set
    End Property
    ''' <summary>
    ''' importeItem is stored as given and is not computed from the quantity and unit price. For
    ''' example, cantidad 2 and precioUnitario 10 do not set it to 20.
    ''' </summary>
    Public Property fxItemImporteItem() As Double
        Get

            fxItemImporteItem = aFxItems(fxIndiceItem).importeItem

        End Get
        Set(ByVal value As Double)
            aFxItems(fxIndiceItem).importeItem = value
        End Set
    End Property
    ''' <summary>
    ''' The item's IVA amount is a separate stored value with its own flag, fxItemImporteIvaNO.
    ''' </summary>
    Public Property fxItemImporteIva() As Double
        Get

            fxItemImporteIva = aFxItems(fxIndiceItem).importeIva

        End Get
        Set(ByVal value As Double)
            aFxItems(fxIndiceItem).importeIva = value
        End Set
    End Property
    Public Property fxItemImporteIvaNO() As Boolean
        Get
            fxItemImporteIvaNO = fxNoEspecificarItem("ItemImporteIva", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificarItem("ItemImporteIva", 0)
            Else
                fxNoEspecificarItem("ItemImporteIva", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The unit price is stored per item at fxIndiceItem and returned unchanged.
    ''' </summary>
    Public Property fxItemPrecioUnitario() As Double
        Get

            fxItemPrecioUnitario = aFxItems(fxIndiceItem).precioUnitario

        End Get
        Set(ByVal value As Double)
            aFxItems(fxIndiceItem).precioUnitario = value
        End Set
    End Property
    Public Property fxItemPrecioUnitarioNO() As Boolean
        Get
            fxItemPrecioUnitarioNO = fxNoEspecificarItem("ItemPrecioUnitario", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificarItem("ItemPrecioUnitario", 0)
            Else
                fxNoEspecificarItem("ItemPrecioUnitario", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The item code is text, stored as given, with no empty-text default.
    ''' </summary>
    Public Property fxItemCodigo() As String
        Get

            fxItemCodigo = aFxItems(fxIndiceItem).codigo

        End Get
        Set(ByVal value As String)
            aFxItems(fxIndiceItem).codigo = value
        End Set
    End Property
    ''' <summary>
    ''' These fields live in aFxDatosAdicionales, sized by fxDatosAdicionalesItemCantidad and
    ''' reached through the shared fxIndiceItem.
    ''' </summary>
    Public Property fxDatosAdicionalesC1() As String
        Get
            fxDatosAdicionalesC1 = aFxDatosAdicionales(fxIndiceItem).c1
        End Get
        Set(ByVal value As String)
            aFxDatosAdicionales(fxIndiceItem).c1 = value
        End Set
    End Property
    Public Property fxDatosAdicionalesC2() As String
        Get
            fxDatosAdicionalesC2 = aFxDatosAdicionales(fxIndiceItem).c2
        End Get
        Set(ByVal value As String)
            aFxDatosAdicionales(fxIndiceItem).c2 = value
        End Set
    End Property
    Public Property fxDatosAdicionalesC3() As String
        Get

            fxDatosAdicionalesC3 = aFxDatosAdicionales(fxIndiceItem).c3

        End Get
        Set(ByVal value As String)
            aFxDatosAdicionales(fxIndiceItem).c3 = value
        End Set
    End Property
    Public Property fxDatosAdicionalesC4() As String
        Get
            fxDatosAdicionalesC4 = aFxDatosAdicionales(fxIndiceItem).c4
        End Get
        Set(ByVal value As String)
            aFxDatosAdicionales(fxIndiceItem).c4 = value
        End Set
    End Property
    Public Property fxDatosAdicionalesC5() As String
        Get

            fxDatosAdicionalesC5 = aFxDatosAdicionales(fxIndiceItem).c5

        End Get
        Set(ByVal value As String)
            aFxDatosAdicionales(fxIndiceItem).c5 = value
        End Set
    End Property
    Public Property fxDatosAdicionalesC6() As String
        Get
            fxDatosAdicionalesC6 = aFxDatosAdicionales(fxIndiceItem).c6
        End Get
        Set(ByVal value As String)
            aFxDatosAdicionales(fxIndiceItem).c6 = value
        End Set
    End Property
    ''' <summary>
    ''' t1 is the one integer field in the extra-data element. The other six fields are text.
    ''' </summary>
    Public Property fxDatosAdicionalest1() As Integer
        Get
            fxDatosAdicionalest1 = aFxDatosAdicionales(fxIndiceItem).t1
        End Get
        Set(ByVal value As Integer)
            aFxDatosAdicionales(fxIndiceItem).t1 = value
        End Set
    End Property
    Public Property xDatosAdicionalesC1() As String
        Get
            ' The x extra-data properties use their own cursor, xIndiceItem, and their own array.
            ' They are independent of fxIndiceItem and of the fxDatosAdicionales* list.
            xDatosAdicionalesC1 = axDatosAdicionales(xIndiceItem).c1
        End Get
        Set(ByVal value As String)
            axDatosAdicionales(xIndiceItem).c1 = value
        End Set
    End Property
    ''' <summary>
    ''' axDatosAdicionales is sized by xDatosAdicionalesItemCantidad, so xIndiceItem must stay
    ''' between 0 and that count - 1.
    ''' </summary>
    Public Property xDatosAdicionalesC2() As String
        Get

            xDatosAdicionalesC2 = axDatosAdicionales(xIndiceItem).c2

        End Get
        Set(ByVal value As String)
            axDatosAdicionales(xIndiceItem).c2 = value
        End Set
    End Property
    Public Property xDatosAdicionalesC3() As String
        Get

            xDatosAdicionalesC3 = axDatosAdicionales(xIndiceItem).c3

        End Get
        Set(ByVal value As String)
            axDatosAdicionales(xIndiceItem).c3 = value
        End Set
    End Property
    Public Property xDatosAdicionalesC4() As String
        Get

            xDatosAdicionalesC4 = axDatosAdicionales(xIndiceItem).c4

        End Get
        Set(ByVal value As String)
            axDatosAdicionales(xIndiceItem).c4 = value
        End Set
    End Property
    Public Property xDatosAdicionalesC5() As String
        Get

            xDatosAdicionalesC5 = axDatosAdicionales(xIndiceItem).c5

        End Get
        Set(ByVal value As String)
            axDatosAdicionales(xIndiceItem).c5 = value
        End Set
    End Property
    Public Property xDatosAdicionalesC6() As String
        Get

            xDatosAdicionalesC6 = axDatosAdicionales(xIndiceItem).c6

        End Get
        Set(ByVal value As String)
            axDatosAdicionales(xIndiceItem).c6 = value
        End Set
    End Property
    ''' <summary>
    ''' This is the x-list counterpart of fxDatosAdicionalest1, kept in a separate array.
    ''' </summary>
    Public Property xDatosAdicionalest1() As Integer
        Get

            xDatosAdicionalest1 = axDatosAdicionales(xIndiceItem).t1

        End Get
        Set(ByVal value As Integer)
            axDatosAdicionales(xIndiceItem).t1 = value
        End Set
    End Property
    ''' <summary>
    ''' Other-tax entries are sized by fxOtrosTributosItemCantidad and reached through the shared
    ''' fxIndiceItem.
    ''' </summary>
    Public Property fxOtrosTributosBaseImponible() As Double
        Get
            fxOtrosTributosBaseImponible = aFxOtrosTributos(fxIndiceItem).baseImponible
        End Get
        Set(ByVal value As Double)
            aFxOtrosTributos(fxIndiceItem).baseImponible = value
        End Set
    End Property
    Public Property fxOtrosTributosImporte() As Double
        Get

            fxOtrosTributosImporte = aFxOtrosTributos(fxIndiceItem).importe

        End Get
        Set(ByVal value As Double)
            aFxOtrosTributos(fxIndiceItem).importe = value
        End Set
    End Property
    Public Property fxOtrosTributosDescripcion() As String
        Get

            fxOtrosTributosDescripcion = aFxOtrosTributos(fxIndiceItem).descripcion

        End Get
        Set(ByVal value As String)
            aFxOtrosTributos(fxIndiceItem).descripcion = value
        End Set
    End Property

    ''' <summary>
    ''' The tax code is an integer per entry. The description next to it is free text and is stored
    ''' separately.
    ''' </summary>
    Public Property fxOtrosTributosCodigo() As Integer
        Get
            fxOtrosTributosCodigo = aFxOtrosTributos(fxIndiceItem).codigo
        End Get
        Set(ByVal value As Integer)
            aFxOtrosTributos(fxIndiceItem).codigo = value
        End Set
    End Property
    ''' <summary>
    ''' The IVA subtotals are reached through fxIndiceItem, and their array is sized by
    ''' fxSubTotalesItemCantidad.
    ''' </summary>
    Public Property fxSubTotalesIvaCodigo() As Integer
        Get

            fxSubTotalesIvaCodigo = aFxSubTotalesIva(fxIndiceItem).codigo

        End Get
        Set(ByVal value As Integer)
            aFxSubTotalesIva(fxIndiceItem).codigo = value
        End Set
    End Property
    Public Property fxSubTotalesIvaImporte() As Double
        Get

            fxSubTotalesIvaImporte = aFxSubTotalesIva(fxIndiceItem).importe

        End Get
        Set(ByVal value As Double)
            aFxSubTotalesIva(fxIndiceItem).importe = value
        End Set
    End Property
    ''' <summary>
    ''' codigoMtx is a text field of the current item, stored apart from its plain codigo.
    ''' </summary>
    Public Property fxItemCodigoMtx() As String
        Get

            fxItemCodigoMtx = aFxItems(fxIndiceItem).codigoMtx

        End Get
        Set(ByVal value As String)
            aFxItems(fxIndiceItem).codigoMtx = value
        End Set
    End Property
    ''' <summary>
    ''' The description is stored as given, with no trimming or length limit.
    ''' </summary>
    Public Property fxItemDescripcion() As String
        Get

            fxItemDescripcion = aFxItems(fxIndiceItem).descripcion

        End Get
        Set(ByVal value As String)
            aFxItems(fxIndiceItem).descripcion = value
        End Set
    End Property
    ''' <summary>
    ''' The item's IVA condition code is an integer stored per item.
    ''' </summary>
    Public Property fxItemCodigoCondicionIva() As Integer
        Get
            fxItemCodigoCondicionIva = aFxItems(fxIndiceItem).CodigoCondicionIva
        End Get
        Set(ByVal value As Integer)
            aFxItems(fxIndiceItem).CodigoCondicionIva = value
        End Set
    End Property
    ''' <summary>
    ''' The element field is spelled codigoUnidaMedida, while the public name is
    ''' fxItemCodigoUnidadMedida.
    ''' </summary>
    Public Property fxItemCodigoUnidadMedida() As Integer
        Get

            fxItemCodigoUnidadMedida = aFxItems(fxIndiceItem).codigoUnidaMedida

        End Get
        Set(ByVal value As Integer)
            aFxItems(fxIndiceItem).codigoUnidaMedida = value
        End Set
    End Property
    ''' <summary>
    ''' The public name ends in Mtx, but the element field is UnidadesMts. The S variant below
    ''' writes the same field.
    ''' </summary>
    Public Property fxItemUnidadesMtx() As Integer
        Get
            fxItemUnidadesMtx = aFxItems(fxIndiceItem).UnidadesMts
        End Get
        Set(ByVal value As Integer)
            aFxItems(fxIndiceItem).UnidadesMts = value
        End Set
    End Property
    Public Property fxItemUnidadesMtxS() As String
        Get
            ' The getter returns the decimal text of UnidadesMts for the current item.
            fxItemUnidadesMtxS = aFxItems(fxIndiceItem).UnidadesMts.ToString
        End Get
        Set(ByVal value As String)
            ' The string goes through VB's implicit conversion into the same UnidadesMts field as
            ' fxItemUnidadesMtx.
            aFxItems(fxIndiceItem).UnidadesMts = value
        End Set
    End Property

    ''' <summary>
    ''' The flag key "ItemUnidadesMtx" follows the public name, not the element field's spelling.
    ''' </summary>
    Public Property fxItemUnidadesMtxNO() As Boolean
        Get
            fxItemUnidadesMtxNO = fxNoEspecificarItem("ItemUnidadesMtx", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificarItem("ItemUnidadesMtx", 0)
            Else
                fxNoEspecificarItem("ItemUnidadesMtx", 1)
            End If
        End Set
    End Property
    Public Property fxComprobanteAsosiadoCUITNO() As Boolean
        Get
            ' The key keeps the fx prefix and the Asosiado spelling of the property name. The same
            ' text must be used in the getter call and in both setter calls.
            fxComprobanteAsosiadoCUITNO = fxNoEspecificarItemAsociado("fxComprobanteAsosiadoCUIT", 2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                fxNoEspecificarItemAsociado("fxComprobanteAsosiadoCUIT", 0)
            Else
                fxNoEspecificarItemAsociado("fxComprobanteAsosiadoCUIT", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' F1CabeceraPtoVta and F1CabeceraPtoVtaS share iF1CabeceraPtoVta, which is separate from the
    ''' fx group's ifxPuntoVenta.
    ''' </summary>
    Public Property F1CabeceraPtoVta() As Integer
        Get
            F1CabeceraPtoVta = iF1CabeceraPtoVta
        End Get
        Set(ByVal value As Integer)
            iF1CabeceraPtoVta = value
        End Set
    End Property

    Public Property F1CabeceraPtoVtaS() As String
        Get
            F1CabeceraPtoVtaS = iF1CabeceraPtoVta.ToString()
        End Get
        Set(ByVal value As String)
            ' Empty or Nothing becomes zero. Other text goes through VB's implicit conversion into
            ' the same field that F1CabeceraPtoVta uses.
            If value = "" Then
                ' For example, writing "" sets the point of sale to 0. Text that is not numeric,
                ' such as "A1", throws InvalidCastException at the next line.
                value = "0"
            End If
            iF1CabeceraPtoVta = value
        End Set
    End Property

    ''' <summary>
    ''' The voucher type is a plain integer, stored separately from fxCodigoTipoComprobante.
    ''' </summary>
    Public Property F1CabeceraCbteTipo() As Integer
        Get
            F1CabeceraCbteTipo = iF1CabeceraCbteTipo
        End Get
        Set(ByVal value As Integer)
            iF1CabeceraCbteTipo = value
        End Set
    End Property
End Class
