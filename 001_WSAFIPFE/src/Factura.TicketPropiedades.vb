Partial Public Class Factura

#Region "Variables Factura electrónica"

    ''' <summary>
    ''' Each detail accessor below reads and writes the entry of aFEDetalle at the current indice.
    ''' indice must lie within the bounds set by FECabeceraCantReg, or the array access throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Property FEDetalleCbt_hasta() As Integer
        Get
            ' CInt throws OverflowException when the stored number is outside the Integer range.
            ' FEDetalleCbt_hastaS returns the same field as text, without that limit.
            Return CInt(aFEDetalle(indice).cbt_hasta)
        End Get
        Set(value As Integer)
            ' Both setters write the same cbt_hasta field of the detail at indice, so whichever of
            ' FEDetalleCbt_hasta and FEDetalleCbt_hastaS is set last decides the stored value.
            aFEDetalle(indice).cbt_hasta = value
        End Set
    End Property

    ''' <summary>
    ''' Text form of the same field. For example, setting FEDetalleCbt_hastaS to "150" makes
    ''' FEDetalleCbt_hasta return 150, and setting FEDetalleCbt_hasta to 150 makes this getter
    ''' return "150".
    ''' </summary>
    Public Property FEDetalleCbt_hastaS() As String
        Get
            ' The getter only calls ToString on the stored number. It performs no narrowing, so it
            ' still answers when the stored value is too large for the Integer getter.
            Return aFEDetalle(indice).cbt_hasta.ToString
        End Get
        Set(value As String)
            ' CLng throws InvalidCastException for empty or non-numeric text. Text with a fraction
            ' is rounded to the nearest whole number, with .5 going to the even neighbour; for
            ' example "12.5" is stored as 12 and "13.5" as 14.
            aFEDetalle(indice).cbt_hasta = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' The amount properties store each Double exactly as given for the detail at indice. Nothing
    ''' here rounds it, checks its sign or checks that imp_total agrees with the other amounts.
    ''' </summary>
    Public Property FEDetalleImp_total() As Double
        Get
            ' Returns the value last written for this detail, or the field's default if nothing
            ' has been written since FECabeceraCantReg rebuilt the array.
            Return aFEDetalle(indice).imp_total
        End Get
        Set(value As Double)
            ' A write changes only the detail at indice. To fill several details, change indice
            ' between each group of assignments; otherwise every value lands in the same entry.
            aFEDetalle(indice).imp_total = value
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as FEDetalleImp_total, applied to the imp_tot_conc field of the
    ''' detail at indice.
    ''' </summary>
    Public Property FEDetalleImp_tot_conc() As Double
        Get
            Return aFEDetalle(indice).imp_tot_conc
        End Get
        Set(value As Double)
            aFEDetalle(indice).imp_tot_conc = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes imp_neto of the detail at indice, under the same bounds rule on indice as
    ''' every other detail accessor.
    ''' </summary>
    Public Property FEDetalleImp_neto() As Double
        Get
            Return aFEDetalle(indice).imp_neto
        End Get
        Set(value As Double)
            aFEDetalle(indice).imp_neto = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes impto_liq. FEdetalleImto_liq_rni below keeps impto_liq_rni as a separate
    ''' field of the same detail, so setting one never changes the other.
    ''' </summary>
    Public Property FEDetalleImpto_liq() As Double
        Get
            Return aFEDetalle(indice).impto_liq
        End Get
        Set(value As Double)
            aFEDetalle(indice).impto_liq = value
        End Set
    End Property

    ''' <summary>
    ''' The property name is spelled FEdetalleImto_liq_rni, and the field it uses is impto_liq_rni.
    ''' VB ignores the letter case in the name, but callers must keep the spelling Imto exactly.
    ''' </summary>
    Public Property FEdetalleImto_liq_rni() As Double
        Get
            Return aFEDetalle(indice).impto_liq_rni
        End Get
        Set(value As Double)
            aFEDetalle(indice).impto_liq_rni = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes imp_op_ex of the detail at indice, stored without rounding or validation
    ''' like the other amounts.
    ''' </summary>
    Public Property FEDetalleImp_op_ex() As Double
        Get
            Return aFEDetalle(indice).imp_op_ex
        End Get
        Set(value As Double)
            aFEDetalle(indice).imp_op_ex = value
        End Set
    End Property

    ''' <summary>
    ''' The date properties store and return the text exactly as given. Nothing here checks or
    ''' reformats it.
    ''' </summary>
    Public Property FEDetalleFecha_serv_desde() As String
        Get
            Return aFEDetalle(indice).fecha_serv_desde
        End Get
        Set(value As String)
            ' Any text is accepted and stored, including an empty string. No date parsing happens
            ' at this point.
            aFEDetalle(indice).fecha_serv_desde = value
        End Set
    End Property

    Public Property FEDetalleFecha_serv_hasta() As String
        Get
            Return aFEDetalle(indice).fecha_serv_hasta
        End Get
        Set(value As String)
            aFEDetalle(indice).fecha_serv_hasta = value
        End Set
    End Property

    ''' <summary>
    ''' The property FEDetalleFecha_vence_pago maps to the field fecha_venc_pago, so the property
    ''' name and the field name differ in spelling.
    ''' </summary>
    Public Property FEDetalleFecha_vence_pago() As String
        Get
            Return aFEDetalle(indice).fecha_venc_pago
        End Get
        Set(value As String)
            aFEDetalle(indice).fecha_venc_pago = value
        End Set
    End Property

    ''' <summary>
    ''' fecha_cbte is kept per detail, so each entry of aFEDetalle carries its own text for it.
    ''' </summary>
    Public Property FEDetalleFecha_cbte() As String
        Get
            Return aFEDetalle(indice).fecha_cbte
        End Get
        Set(value As String)
            aFEDetalle(indice).fecha_cbte = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the count rebuilds the detail array with ReDim and no Preserve, so every detail
    ''' entry already filled is lost. Set the count first and fill the detail fields after it.
    ''' </summary>
    Public Property FECabeceraCantReg() As Integer
        Get
            ' Returns the count last set, not the array length. After setting 0, this gives 0
            ' although aFEDetalle still has one slot.
            Return iFECabeceraCantReg
        End Get
        Set(value As Integer)
            ' The count is stored before the array is rebuilt. The getter therefore reports the
            ' new count even though all earlier detail values are already gone.
            iFECabeceraCantReg = value
            ' A count of 0 still leaves one slot, with upper bound 0, so indice 0 can be read or
            ' written. Any other count n gives slots 0 to n - 1; for example, 3 gives indices 0, 1
            ' and 2.
            If value = 0 Then
                ReDim aFEDetalle(value)
            Else
                ' An upper bound of value - 1 gives exactly value slots. For example, a count of 1
                ' gives the single index 0, which is the same array size as a count of 0.
                ReDim aFEDetalle(value - 1)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored as given with no range check, and the getter returns the same integer.
    ''' </summary>
    Public Property FECabeceraPresta_serv() As Integer
        Get
            Return iFECabeceraPresta_serv
        End Get
        Set(value As Integer)
            iFECabeceraPresta_serv = value
        End Set
    End Property

    ''' <summary>
    ''' Each service prefix keeps its own ticket issue time, expiry time and validity flag, and all
    ''' of them are read-only here.
    ''' </summary>
    Public ReadOnly Property TicketHora() As DateTime
        Get
            ' The ticket time, expiry and validity properties have no setters, so callers cannot
            ' change them through these properties. They only report the backing fields.
            Return tTicketHora
        End Get
    End Property

    Public ReadOnly Property rcTicketHora() As DateTime
        Get
            ' ircVersion chooses which of three stored tickets is exposed. 1 reads the rh values,
            ' 2 the ra values, and any other number, including 0, falls back to the rc values.
            ' rcTicketHoraVencimiento, rcTicketValido, rctoken and rcSign use the same mapping.
            Select Case ircVersion
                Case 1
                    Return trhTicketHora
                Case 2
                    Return traTicketHora
                Case Else
                    Return trcTicketHora
            End Select
        End Get
    End Property

    ''' <summary>
    ''' fecTicketHora reads tfecTicketHora. The matching expiry, flag, token and sign are the
    ''' fec-prefixed members further down.
    ''' </summary>
    Public ReadOnly Property fecTicketHora() As DateTime
        Get
            Return tfecTicketHora
        End Get
    End Property

    ''' <summary>
    ''' Each prefix forms a group. bTicketHora, bTicketHoraVencimiento, BTicketValido, btoken and
    ''' bsign all read b fields, and most other prefixes follow the same scheme with their own
    ''' fields.
    ''' </summary>
    Public ReadOnly Property bTicketHora() As DateTime
        Get
            Return tbTicketHora
        End Get
    End Property

    Public ReadOnly Property xTicketHora() As DateTime
        Get
            Return txTicketHora
        End Get
    End Property

    ''' <summary>
    ''' f1TicketHora reads tf1TicketHora and belongs to the f1 group together with
    ''' f1TicketHoraVencimiento, f1TicketValido, f1token and f1sign.
    ''' </summary>
    Public ReadOnly Property f1TicketHora() As DateTime
        Get
            Return tf1TicketHora
        End Get
    End Property

    Public ReadOnly Property sriTicketHora() As DateTime
        Get
            Return tsriTicketHora
        End Get
    End Property

    ''' <summary>
    ''' The cpe token and sign can also be reached through the Friend cpe2 properties, but the cpe
    ''' ticket time always comes from tcpeTicketHora.
    ''' </summary>
    Public ReadOnly Property cpeTicketHora() As DateTime
        Get
            Return tcpeTicketHora
        End Get
    End Property

    Public ReadOnly Property p1TicketHora() As DateTime
        Get
            Return tp1TicketHora
        End Get
    End Property

    Public ReadOnly Property rpTicketHora() As DateTime
        Get
            Return trpTicketHora
        End Get
    End Property

    Public ReadOnly Property ccTicketHora() As DateTime
        Get
            Return tccTicketHora
        End Get
    End Property

    Public ReadOnly Property fxTicketHora() As DateTime
        Get
            Return tfxTicketHora
        End Get
    End Property

    Public ReadOnly Property mTicketHora() As DateTime
        Get
            Return tmTicketHora
        End Get
    End Property

    Public ReadOnly Property dTicketHora() As DateTime
        Get
            Return tdTicketHora
        End Get
    End Property

    Public ReadOnly Property gTicketHora() As DateTime
        Get
            Return tgTicketHora
        End Get
    End Property

    Public ReadOnly Property ocTicketHora() As DateTime
        Get
            Return tocTicketHora
        End Get
    End Property

    ''' <summary>
    ''' The g1 properties read the g service's fields, so g1TicketHora and gTicketHora always return
    ''' the same value. This also holds for the g1 expiry, validity, token, sign and dummy response
    ''' properties below.
    ''' </summary>
    Public ReadOnly Property g1TicketHora() As DateTime
        Get
            Return tgTicketHora
        End Get
    End Property

    Public ReadOnly Property lpgTicketHora() As DateTime
        Get
            Return tlpgTicketHora
        End Get
    End Property

    Public ReadOnly Property lspTicketHora() As DateTime
        Get
            Return tlspTicketHora
        End Get
    End Property

    ''' <summary>
    ''' The t group does not keep one prefix across its members. The time and expiry use tt, the
    ''' flag is tTicketValido, and the token and sign are ttoken and tSign.
    ''' </summary>
    Public ReadOnly Property ttTicketHora() As DateTime
        Get
            Return tttTicketHora
        End Get
    End Property

    Public ReadOnly Property lumTicketHora() As DateTime
        Get
            Return tlumTicketHora
        End Get
    End Property

    Public ReadOnly Property oTicketHora() As DateTime
        Get
            Return toTicketHora
        End Get
    End Property

    Public ReadOnly Property sTicketHora() As DateTime
        Get
            Return tsTicketHora
        End Get
    End Property

    ''' <summary>
    ''' TicketHoraVencimiento belongs to the unprefixed group with TicketHora, TicketValido, token
    ''' and sign. Nothing here checks that the expiry lies after the issue time.
    ''' </summary>
    Public ReadOnly Property TicketHoraVencimiento() As DateTime
        Get
            Return tTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property sriTicketHoraVencimiento() As DateTime
        Get
            Return tsriTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property cpeTicketHoraVencimiento() As DateTime
        Get
            Return tcpeTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property rcTicketHoraVencimiento() As DateTime
        Get
            Select Case ircVersion
                Case 1
                    Return trhTicketHoraVencimiento
                Case 2
                    Return traTicketHoraVencimiento
                Case Else
                    Return trcTicketHoraVencimiento
            End Select
        End Get
    End Property

    Public ReadOnly Property fecTicketHoraVencimiento() As DateTime
        Get
            Return tfecTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property rpTicketHoraVencimiento() As DateTime
        Get
            Return trpTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property bTicketHoraVencimiento() As DateTime
        Get
            Return tbTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property xTicketHoraVencimiento() As DateTime
        Get
            Return txTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property f1TicketHoraVencimiento() As DateTime
        Get
            Return tf1TicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property p1TicketHoraVencimiento() As DateTime
        Get
            Return tp1TicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property ccTicketHoraVencimiento() As DateTime
        Get
            Return tccTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property fxTicketHoraVencimiento() As DateTime
        Get
            Return tfxTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property mTicketHoraVencimiento() As DateTime
        Get
            Return tmTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property dTicketHoraVencimiento() As DateTime
        Get
            Return tdTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property gTicketHoraVencimiento() As DateTime
        Get
            Return tgTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property ocTicketHoraVencimiento() As DateTime
        Get
            Return tocTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property g1TicketHoraVencimiento() As DateTime
        Get
            Return tgTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property lpgTicketHoraVencimiento() As DateTime
        Get
            Return tlpgTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property lspTicketHoraVencimiento() As DateTime
        Get
            Return tlspTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property ttTicketHoraVencimiento() As DateTime
        Get
            Return tttTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property lumTicketHoraVencimiento() As DateTime
        Get
            Return tlumTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property oTicketHoraVencimiento() As DateTime
        Get
            Return toTicketHoraVencimiento
        End Get
    End Property

    Public ReadOnly Property sTicketHoraVencimiento() As DateTime
        Get
            Return tsTicketHoraVencimiento
        End Get
    End Property

    ''' <summary>
    ''' Each validity getter returns the stored flag as it is. It does not compare the matching
    ''' expiry time with the current clock.
    ''' </summary>
    Public ReadOnly Property TicketValido() As Boolean
        Get
            ' TicketValido reads lTicketValido, while every other validity flag in this file reads
            ' a field whose name starts with b.
            Return lTicketValido
        End Get
    End Property

    ''' <summary>
    ''' VB resolves names without regard to case, so BTicketValido can also be called as
    ''' bTicketValido.
    ''' </summary>
    Public ReadOnly Property BTicketValido() As Boolean
        Get
            Return bbTicketValido
        End Get
    End Property

    Public ReadOnly Property xTicketValido() As Boolean
        Get
            Return bxTicketValido
        End Get
    End Property

    Public ReadOnly Property f1TicketValido() As Boolean
        Get
            Return bf1TicketValido
        End Get
    End Property

    Public ReadOnly Property sriTicketValido() As Boolean
        Get
            Return bsriTicketValido
        End Get
    End Property

    Public ReadOnly Property cpeTicketValido() As Boolean
        Get
            Return bcpeTicketValido
        End Get
    End Property

    Public ReadOnly Property p1TicketValido() As Boolean
        Get
            Return bp1TicketValido
        End Get
    End Property

    Public ReadOnly Property rpTicketValido() As Boolean
        Get
            Return brpTicketValido
        End Get
    End Property

    Public ReadOnly Property ccTicketValido() As Boolean
        Get
            Return bccTicketValido
        End Get
    End Property

    Public ReadOnly Property fxTicketValido() As Boolean
        Get
            Return bfxTicketValido
        End Get
    End Property

    Public ReadOnly Property mTicketValido() As Boolean
        Get
            Return bmTicketValido
        End Get
    End Property

    Public ReadOnly Property dTicketValido() As Boolean
        Get
            Return bdTicketValido
        End Get
    End Property

    Public ReadOnly Property ocTicketValido() As Boolean
        Get
            Return bocTicketValido
        End Get
    End Property

    Public ReadOnly Property gTicketValido() As Boolean
        Get
            Return bgTicketValido
        End Get
    End Property

    Public ReadOnly Property g1TicketValido() As Boolean
        Get
            Return bgTicketValido
        End Get
    End Property

    Public ReadOnly Property lpgTicketValido() As Boolean
        Get
            Return blpgTicketValido
        End Get
    End Property

    Public ReadOnly Property lspTicketValido() As Boolean
        Get
            Return blspTicketValido
        End Get
    End Property

    ''' <summary>
    ''' Reads btTicketValido. Note the single t in this name against the double t in ttTicketHora
    ''' and ttTicketHoraVencimiento of the same group.
    ''' </summary>
    Public ReadOnly Property tTicketValido() As Boolean
        Get
            Return btTicketValido
        End Get
    End Property

    Public ReadOnly Property rcTicketValido() As Boolean
        Get
            Select Case ircVersion
                Case 1
                    Return brhTicketValido
                Case 2
                    Return braTicketValido
                Case Else
                    Return brcTicketValido
            End Select

        End Get
    End Property

    Public ReadOnly Property fecTicketValido() As Boolean
        Get
            Return bfecTicketValido
        End Get
    End Property

    Public ReadOnly Property lumTicketValido() As Boolean
        Get
            Return blumTicketValido
        End Get
    End Property

    Public ReadOnly Property oTicketValido() As Boolean
        Get
            Return boTicketValido
        End Get
    End Property

    Public ReadOnly Property sTicketValido() As Boolean
        Get
            Return bsTicketValido
        End Get
    End Property

    ''' <summary>
    ''' strCuit is read-only through this property. It is the first argument of each
    ''' CodigoDeBarraAFIP call below, so every barcode uses its value at the moment of the call.
    ''' </summary>
    Public ReadOnly Property cuit() As String
        Get
            Return strCuit
        End Get
    End Property

    ''' <summary>
    ''' Returns the same value as cuit; there is no separate field for this name.
    ''' </summary>
    Public ReadOnly Property anUsuarioNombre() As String
        Get
            Return strCuit
        End Get
    End Property

    ''' <summary>
    ''' Returns the value of RutaArchivoCertificado, so changing the certificate path also changes
    ''' what this property reports.
    ''' </summary>
    Public ReadOnly Property anUsuarioPassword() As String
        Get
            Return RutaArchivoCertificado
        End Get
    End Property

    ''' <summary>
    ''' Tokens and signs are kept as a pair for each service. Their setters store only the text and
    ''' do not update that service's ticket time, expiry or validity flag.
    ''' </summary>
    Public Property token() As String
        Get
            ' token and sign, without a prefix, pair with TicketHora and TicketValido. Setting
            ' them leaves every prefixed service's token and sign untouched.
            Return strToken
        End Get
        Set(value As String)
            strToken = value
        End Set

    End Property

    ''' <summary>
    ''' btoken pairs with bsign and with the b ticket properties. Like the other token setters, it
    ''' accepts any text, including an empty string.
    ''' </summary>
    Public Property btoken() As String
        Get
            Return strBToken
        End Get
        Set(value As String)
            strBToken = value
        End Set

    End Property

    Public Property xtoken() As String
        Get
            Return strXToken
        End Get
        Set(value As String)
            strXToken = value
        End Set

    End Property

    Public Property f1token() As String
        Get
            Return strf1Token
        End Get
        Set(value As String)
            strf1Token = value
        End Set

    End Property

    Public Property sritoken() As String
        Get
            Return strsriToken
        End Get
        Set(value As String)
            strsriToken = value
        End Set

    End Property

    Public Property cpetoken() As String
        Get
            Return strcpeToken
        End Get
        Set(value As String)
            strcpeToken = value
        End Set

    End Property

    ''' <summary>
    ''' cpe2token and cpe2sign are Friend aliases over the cpe token and sign fields. Writing
    ''' through either name overwrites the value that the public cpe property returns.
    ''' </summary>
    Friend Property cpe2token() As String
        Get
            Return strcpeToken
        End Get
        Set(value As String)
            strcpeToken = value
        End Set

    End Property

    Public Property p1token() As String
        Get
            Return strp1Token
        End Get
        Set(value As String)
            strp1Token = value
        End Set

    End Property

    Public Property rptoken() As String
        Get
            Return strrpToken
        End Get
        Set(value As String)
            strrpToken = value
        End Set

    End Property

    Public Property cctoken() As String
        Get
            Return strccToken
        End Get
        Set(value As String)
            strccToken = value
        End Set

    End Property

    Public Property fxtoken() As String
        Get
            Return strfxToken
        End Get
        Set(value As String)
            strfxToken = value
        End Set

    End Property

    Public Property mtoken() As String
        Get
            Return strmToken
        End Get
        Set(value As String)
            strmToken = value
        End Set

    End Property

    Public Property dtoken() As String
        Get
            Return strdToken
        End Get
        Set(value As String)
            strdToken = value
        End Set

    End Property

    Public Property gtoken() As String
        Get
            Return strgToken
        End Get
        Set(value As String)
            strgToken = value
        End Set

    End Property

    Public Property octoken() As String
        Get
            Return strocToken
        End Get
        Set(value As String)
            strocToken = value
        End Set

    End Property

    ''' <summary>
    ''' g1token and g1sign share the g fields, so setting g1token replaces gtoken as well, and the
    ''' same goes for g1sign and gsign.
    ''' </summary>
    Public Property g1token() As String
        Get
            Return strgToken
        End Get
        Set(value As String)
            strgToken = value
        End Set

    End Property

    Public Property lpgtoken() As String
        Get
            Return strlpgToken
        End Get
        Set(value As String)
            strlpgToken = value
        End Set

    End Property


    Public Property lsptoken() As String
        Get
            Return strlspToken
        End Get
        Set(value As String)
            strlspToken = value
        End Set

    End Property

    ''' <summary>
    ''' ttoken uses strtToken and pairs with tSign. Both belong to the t group whose time properties
    ''' use the tt prefix.
    ''' </summary>
    Public Property ttoken() As String
        Get
            Return strtToken
        End Get
        Set(value As String)
            strtToken = value
        End Set

    End Property

    Public Property rctoken() As String
        Get
            Select Case ircVersion
                Case 1
                    Return strrhToken
                Case 2
                    Return strraToken
                Case Else
                    Return strrcToken
            End Select

        End Get
        Set(value As String)
            ' The setter writes only to the store chosen by the current ircVersion. A token set
            ' under one version is not returned after ircVersion changes to another.
            Select Case ircVersion
                Case 1
                    strrhToken = value
                Case 2
                    strraToken = value
                Case Else
                    strrcToken = value
            End Select

        End Set

    End Property

    Public Property fectoken() As String
        Get
            Return strfecToken
        End Get
        Set(value As String)
            strfecToken = value
        End Set

    End Property

    Public Property lumtoken() As String
        Get
            Return strlumToken
        End Get
        Set(value As String)
            strlumToken = value
        End Set

    End Property

    Public Property otoken() As String
        Get
            Return stroToken
        End Get
        Set(value As String)
            stroToken = value

        End Set
    End Property

    Public Property stoken() As String
        Get
            Return strsToken
        End Get
        Set(value As String)
            strsToken = value

        End Set
    End Property

    ''' <summary>
    ''' sign is stored as plain text with no format or length check, and is returned exactly as
    ''' stored.
    ''' </summary>
    Public Property sign() As String
        Get
            Return strSign
        End Get
        Set(value As String)
            strSign = value
        End Set
    End Property

    Public Property bsign() As String
        Get
            Return strBSign
        End Get
        Set(value As String)
            strBSign = value
        End Set
    End Property

    Public Property xsign() As String
        Get
            Return strXSign
        End Get
        Set(value As String)
            strXSign = value
        End Set
    End Property

    Public Property f1sign() As String
        Get
            Return strf1Sign
        End Get
        Set(value As String)
            strf1Sign = value
        End Set
    End Property

    Public Property srisign() As String
        Get
            Return strsriSign
        End Get
        Set(value As String)
            strsriSign = value
        End Set
    End Property

    Public Property cpesign() As String
        Get
            Return strcpeSign
        End Get
        Set(value As String)
            strcpeSign = value
        End Set
    End Property

    Friend Property cpe2sign() As String
        Get
            Return strcpeSign
        End Get
        Set(value As String)
            strcpeSign = value
        End Set
    End Property

    Public Property p1sign() As String
        Get
            Return strp1Sign
        End Get
        Set(value As String)
            strp1Sign = value
        End Set
    End Property

    Public Property rpsign() As String
        Get
            Return strrpSign
        End Get
        Set(value As String)
            strrpSign = value
        End Set
    End Property

    Public Property ccsign() As String
        Get
            Return strccSign
        End Get
        Set(value As String)
            strccSign = value
        End Set
    End Property

    Public Property fxsign() As String
        Get
            Return strfxSign
        End Get
        Set(value As String)
            strfxSign = value
        End Set
    End Property

    Public Property msign() As String
        Get
            Return strmSign
        End Get
        Set(value As String)
            strmSign = value
        End Set
    End Property

    Public Property dsign() As String
        Get
            Return strdSign
        End Get
        Set(value As String)
            strdSign = value
        End Set
    End Property

    Public Property gsign() As String
        Get
            Return strgSign
        End Get
        Set(value As String)
            strgSign = value
        End Set
    End Property

    Public Property ocsign() As String
        Get
            Return strocSign
        End Get
        Set(value As String)
            strocSign = value
        End Set
    End Property

    Public Property g1sign() As String
        Get
            Return strgSign
        End Get
        Set(value As String)
            strgSign = value
        End Set
    End Property

    ''' <summary>
    ''' lpgSign and lspSign use a capital S, which VB ignores when it resolves names. They can be
    ''' called as lpgsign and lspsign.
    ''' </summary>
    Public Property lpgSign() As String
        Get
            Return strlpgSign
        End Get
        Set(value As String)
            strlpgSign = value
        End Set
    End Property


    Public Property lspSign() As String
        Get
            Return strlspSign
        End Get
        Set(value As String)
            strlspSign = value
        End Set
    End Property

    Public Property tSign() As String
        Get
            Return strtSign
        End Get
        Set(value As String)
            strtSign = value
        End Set
    End Property

    Public Property rcSign() As String
        Get
            Select Case ircVersion
                Case 1
                    Return strrhSign
                Case 2
                    Return strraSign
                Case Else
                    Return strrcSign
            End Select
        End Get
        Set(value As String)
            ' Like rctoken, the sign goes to the rh, ra or rc store according to ircVersion at the
            ' time of the call. Set the version before the token and the sign, or the pair ends up
            ' split across stores.
            Select Case ircVersion
                Case 1
                    strrhSign = value
                Case 2
                    strraSign = value
                Case Else
                    strrcSign = value
            End Select
        End Set
    End Property

    Public Property fecSign() As String
        Get
            Return strfecSign
        End Get
        Set(value As String)
            strfecSign = value
        End Set
    End Property

    Public Property lumSign() As String
        Get
            Return strlumSign
        End Get
        Set(value As String)
            strlumSign = value
        End Set
    End Property

    Public Property osign() As String
        Get
            Return stroSign
        End Get
        Set(value As String)
            stroSign = value
        End Set
    End Property

    Public Property ssign() As String
        Get
            Return strsSign
        End Get
        Set(value As String)
            strsSign = value

        End Set
    End Property

    ''' <summary>
    ''' The getter converts the stored number back to text, so leading zeros are dropped. Setting
    ''' "0042" then reading returns "42", and setting "" then reading returns "0".
    ''' </summary>
    Public Property Identificador() As String
        Get
            Return uIdentificador.ToString
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing as equal to "", so both an empty value and
            ' Nothing are stored as 0. Any other text goes through CLng. Non-numeric text throws
            ' InvalidCastException and leaves the previous identifier unchanged.
            If value = "" Then
                value = "0"
            End If
            uIdentificador = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' The last error text and number have no setters here. These properties report whatever
    ''' strUltimoMensajeError and iUltimoNumeroError hold, and reading them does not clear them.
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

    ''' <summary>
    ''' Modo is stored and returned without validation. Any modoFiscal value is accepted, including
    ''' one cast from an integer that matches no named member.
    ''' </summary>
    Public Property Modo() As modoFiscal
        Get
            Return iModo
        End Get
        Set(value As modoFiscal)
            iModo = value
        End Set
    End Property

    ''' <summary>
    ''' fecNroPagina keeps the integer exactly as given, with no range check, so zero and negative
    ''' values are stored too.
    ''' </summary>
    Public Property fecNroPagina() As Integer
        Get
            Return ifecnropagina
        End Get
        Set(value As Integer)
            ifecnropagina = value
        End Set
    End Property


    ''' <summary>
    ''' The path text is stored unchanged in strRutaArthivoCertificado. Nothing here checks that it
    ''' names an existing file.
    ''' </summary>
    Public Property RutaArchivoCertificado() As String
        Get
            Return strRutaArthivoCertificado
        End Get
        Set(value As String)
            strRutaArthivoCertificado = value
        End Set
    End Property

    ''' <summary>
    ''' Stored unchanged in strRutaArthivoLicencia, in the same way as the certificate path, with no
    ''' check on the text.
    ''' </summary>
    Public Property RutaArchivoLicencia() As String
        Get
            Return strRutaArthivoLicencia
        End Get
        Set(value As String)
            strRutaArthivoLicencia = value

        End Set
    End Property

    ''' <summary>
    ''' The password is kept in an ordinary string field and returned unchanged by the getter.
    ''' </summary>
    Public Property ArchivoCertificadoPassword() As String
        Get
            Return strArchivoCertificadoPassword
        End Get
        Set(value As String)
            strArchivoCertificadoPassword = value
        End Set
    End Property

    ''' <summary>
    ''' No setter exists. The value is whatever text is held in strArchivoCertificadoVto, and its
    ''' format is not enforced here.
    ''' </summary>
    Public ReadOnly Property ArchivoCertificadoVto() As String
        Get
            Return strArchivoCertificadoVto
        End Get
    End Property

    ''' <summary>
    ''' Both certificate type settings are plain integers, stored without any range check and
    ''' returned as given.
    ''' </summary>
    Public Property ArchivoCertificadoTipo() As Integer
        Get
            Return iArchivoCertificadoTipo
        End Get
        Set(value As Integer)
            iArchivoCertificadoTipo = value
        End Set
    End Property

    Public Property TipoRutaArchivoCertificado() As Integer
        Get
            Return iTipoRutaArchivoCertificado
        End Get
        Set(value As Integer)
            iTipoRutaArchivoCertificado = value
        End Set
    End Property

    ''' <summary>
    ''' The dummy response properties return the stored status text for each service's application,
    ''' authentication and database server, one set per service prefix. The "Respueta" names must be
    ''' called with that exact spelling.
    ''' </summary>
    Public ReadOnly Property RespuetaDummyAppServer() As String
        Get
            ' The unprefixed set reads the strRespuestaDummy fields. Only the app server property
            ' uses the Respueta spelling, while auth and db use Respuesta.
            Return strRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property RespuestaDummyAuthServer() As String
        Get
            Return strRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property RespuestaDummyDbServer() As String
        Get
            Return strRespuestaDummyDbServer
        End Get

    End Property

    ''' <summary>
    ''' The b set splits its spelling the same way: BRespuetaDummyAppServer for the app server, and
    ''' Respuesta for auth and db.
    ''' </summary>
    Public ReadOnly Property BRespuetaDummyAppServer() As String
        Get
            Return strbRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property BRespuestaDummyAuthServer() As String
        Get
            Return strbRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property BRespuestaDummyDbServer() As String
        Get
            Return strbRespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property xRespuetaDummyAppServer() As String
        Get
            Return strxRespuestaDummyAppServer
        End Get

    End Property

    ''' <summary>
    ''' The "Respueta" and "Respuesta" spellings both read strxRespuestaDummyAppServer, so either
    ''' name returns the same text.
    ''' </summary>
    Public ReadOnly Property xRespuestaDummyAppServer() As String
        Get
            Return strxRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property xRespuestaDummyAuthServer() As String
        Get
            Return strxRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property xRespuestaDummyDbServer() As String
        Get
            Return strxRespuestaDummyDbServer
        End Get

    End Property

    ''' <summary>
    ''' The f1 dummy properties are not declared next to each other. f1RespuetaDummyAppServer,
    ''' f1RespuestaDummyAuthServer and f1RespuestaDummyDbServer together form the f1 set.
    ''' </summary>
    Public ReadOnly Property f1RespuetaDummyAppServer() As String
        Get
            Return strf1RespuestaDummyAppServer
        End Get

    End Property

    ''' <summary>
    ''' The cc set follows the same split: ccRespuetaDummyAppServer here, with
    ''' ccRespuestaDummyAuthServer and ccRespuestaDummyDbServer further down.
    ''' </summary>
    Public ReadOnly Property ccRespuetaDummyAppServer() As String
        Get
            Return strccRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property f1RespuestaDummyAuthServer() As String
        Get
            Return strf1RespuestaDummyAuthServer
        End Get

    End Property

    ''' <summary>
    ''' rtRespuesta reads rtstrRespuesta, a single response text that is separate from the app, auth
    ''' and db dummy fields.
    ''' </summary>
    Public ReadOnly Property rtRespuesta() As String
        Get
            Return rtstrRespuesta
        End Get

    End Property

    Public ReadOnly Property ccRespuestaDummyAuthServer() As String
        Get
            Return strccRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property fxRespuetaDummyAppServer() As String
        Get
            Return strfxRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property fxRespuestaDummyAuthServer() As String
        Get
            Return strfxRespuestaDummyAuthServer
        End Get

    End Property

    ''' <summary>
    ''' The count is read from iF1RespuetaCantidadReg, not from aF1RespuestaDetalle.Length. It
    ''' reflects what the class stored and is never recomputed from the array.
    ''' </summary>
    Public ReadOnly Property F1RespuestaCantidadReg() As Integer
        Get
            Return iF1RespuetaCantidadReg
        End Get

    End Property

    ''' <summary>
    ''' The F1 and Fx CAEA item counts are separate fields, so a value stored for one never changes
    ''' what the other reports.
    ''' </summary>
    Public ReadOnly Property F1RespuestaCAEAItemCantidad() As Integer
        Get
            Return iF1RespuestaCAEAItemCantidad
        End Get

    End Property

    Public ReadOnly Property FxRespuestaCAEAItemCantidad() As Integer
        Get
            Return iFxRespuestaCAEAItemCantidad
        End Get

    End Property

    ''' <summary>
    ''' Returned as stored text. Nothing here parses it as a date.
    ''' </summary>
    Public ReadOnly Property F1RespuestaFchProceso() As String
        Get
            Return strF1RespuestaFchProceso
        End Get

    End Property

    Public ReadOnly Property F1RespuestaResultado() As String
        Get
            Return strF1RespuestaResultado
        End Get

    End Property

    ''' <summary>
    ''' fxRespuestaResultado and F1RespuestaResultado read different fields, so each response type
    ''' reports its own result text.
    ''' </summary>
    Public ReadOnly Property fxRespuestaResultado() As String
        Get
            Return strfxRespuestaResultado
        End Get

    End Property

    ''' <summary>
    ''' The CAE is converted with ToString on every read. This text is what fxCodigoDeBarraAFIP
    ''' passes as the CAE argument.
    ''' </summary>
    Public ReadOnly Property fxRespuestaCAE() As String
        Get
            Return lfxRespuestaCAE.ToString
        End Get

    End Property

    ''' <summary>
    ''' Converted with ToString on each read. The barcode properties take the CUIT from strCuit
    ''' instead of this field.
    ''' </summary>
    Public ReadOnly Property fxRespuestaCUIT() As String
        Get
            Return lfxRespuestaCUIT.ToString
        End Get

    End Property

    Public ReadOnly Property fxRespuestaNumeroComprobante() As Int32
        Get
            ' CInt throws OverflowException when the stored voucher number is outside the Integer
            ' range.
            Return CInt(lfxRespuestaNumeroComprobante)
        End Get

    End Property

    ''' <summary>
    ''' Stored as an integer and returned as is, with no conversion.
    ''' </summary>
    Public ReadOnly Property fxRespuestaCodigoTipoComprobante() As Integer
        Get
            Return ifxRespuestaCodigoTipoComprobante
        End Get

    End Property

    Public ReadOnly Property fxRespuestaNumeroPuntoVenta() As Integer
        Get
            Return ifxRespuestaNumeroPuntoVenta
        End Get

    End Property

    Public ReadOnly Property fxRespuestaFechaEmision() As String
        Get
            ' Returns eight digits: four for the year, then two each for the month and day,
            ' zero-padded.
            Return dfxRespuestaFechaEmision.ToString("yyyyMMdd")
        End Get

    End Property

    Public ReadOnly Property fxRespuestaFechaVencimientoCAE() As String
        Get
            ' fxCodigoDeBarraAFIP passes this eight-digit text to CodigoDeBarraAFIP, so a change
            ' to the format also changes the barcode data.
            Return dfxRespuestaFechaVencimientoCAE.ToString("yyyyMMdd")
        End Get

    End Property

    Public ReadOnly Property F1RespuestaReProceso() As String
        Get
            Return strF1RespuestaReProceso
        End Get

    End Property

    ''' <summary>
    ''' Completes the f1 dummy set together with f1RespuetaDummyAppServer and
    ''' f1RespuestaDummyAuthServer.
    ''' </summary>
    Public ReadOnly Property f1RespuestaDummyDbServer() As String
        Get
            Return strf1RespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property ccRespuestaDummyDbServer() As String
        Get
            Return strccRespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property mRespuetaDummyAppServer() As String
        Get
            Return strmRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property mRespuestaDummyAuthServer() As String
        Get
            Return strmRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property mRespuestaDummyDbServer() As String
        Get
            Return strmRespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property dRespuetaDummyAppServer() As String
        Get
            Return strdRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property dRespuestaDummyAuthServer() As String
        Get
            Return strdRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property dRespuestaDummyDbServer() As String
        Get
            Return strdRespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property gRespuetaDummyAppServer() As String
        Get
            Return strgRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property gRespuestaDummyAuthServer() As String
        Get
            Return strgRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property gRespuestaDummyDbServer() As String
        Get
            Return strgRespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property g1RespuestaDummyDbServer() As String
        Get
            Return strgRespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property lpgRespuestaDummyDbServer() As String
        Get
            Return strlpgRespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property g1RespuetaDummyAppServer() As String
        Get
            Return strgRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property lpgRespuestaDummyAppServer() As String
        Get
            Return strlpgRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property g1RespuestaDummyAuthServer() As String
        Get
            Return strgRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property lpgRespuestaDummyAuthServer() As String
        Get
            Return strlpgRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property oRespuetaDummyAppServer() As String
        Get
            Return stroRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property oRespuestaDummyAuthServer() As String
        Get
            Return stroRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property oRespuestaDummyDbServer() As String
        Get
            Return stroRespuestaDummyDbServer
        End Get

    End Property

    Public ReadOnly Property sRespuetaDummyAppServer() As String
        Get
            Return strsRespuestaDummyAppServer
        End Get

    End Property

    Public ReadOnly Property sRespuestaDummyAuthServer() As String
        Get
            Return strsRespuestaDummyAuthServer
        End Get

    End Property

    Public ReadOnly Property sRespuestaDummyDbServer() As String
        Get
            Return strsRespuestaDummyDbServer
        End Get

    End Property


    Public ReadOnly Property F1RespuestaDetalleConcepto() As Integer
        Get
            ' The F1 response accessors read aF1RespuestaDetalle at indice with no Nothing or
            ' bounds check. Only F1RespuestaDetalleObservacionItemCantidad and f1CodigoDeBarraAFIP
            ' check for an absent array.
            Return aF1RespuestaDetalle(indice).concepto

        End Get

    End Property

    ''' <summary>
    ''' DocTipo, like every F1 detail field, comes from the entry at indice. Changing indice
    ''' therefore moves all F1 detail reads together.
    ''' </summary>
    Public ReadOnly Property F1RespuestaDetalleDocTipo() As Integer
        Get
            Return aF1RespuestaDetalle(indice).DocTipo

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleCbteDesde() As Integer
        Get
            Return aF1RespuestaDetalle(indice).CbteDesde

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleCbteDesdeS() As String
        Get
            ' The S forms return the same voucher numbers as text, for callers that need strings.
            Return aF1RespuestaDetalle(indice).CbteDesde.ToString

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleCbteHasta() As Integer
        Get
            Return aF1RespuestaDetalle(indice).CbteHasta

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleCbteHastaS() As String
        Get
            Return aF1RespuestaDetalle(indice).CbteHasta.ToString

        End Get

    End Property

    ''' <summary>
    ''' Resultado is stored per detail. F1RespuestaResultado holds a separate value that does not
    ''' depend on indice.
    ''' </summary>
    Public ReadOnly Property F1RespuestaDetalleResultado() As String
        Get
            Return aF1RespuestaDetalle(indice).Resultado

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleCAEA() As String
        Get
            Return aF1RespuestaDetalle(indice).CAEA

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleCodAutorizacion() As String
        Get
            Return aF1RespuestaDetalle(indice).CodAutorizacion

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleEmisionTipo() As String
        Get
            Return aF1RespuestaDetalle(indice).EmisionTipo

        End Get

    End Property

    ''' <summary>
    ''' f1CodigoDeBarraAFIP reads this same property. For a given indice, the barcode always carries
    ''' the CAE reported here.
    ''' </summary>
    Public ReadOnly Property F1RespuestaDetalleCae() As String
        Get
            Return aF1RespuestaDetalle(indice).CAE

        End Get

    End Property

    Public ReadOnly Property f1CodigoDeBarraAFIP() As String
        Get
            Dim lstr As String = ""
            ' indice + 1 <= Length is the same as indice < Length. When no response array is held,
            ' or indice is past its end, the result is an empty string instead of an exception, so
            ' a barcode can be requested before any F1 response exists.
            If Not aF1RespuestaDetalle Is Nothing AndAlso indice + 1 <= aF1RespuestaDetalle.Length Then
                ' The barcode combines the CAE and its expiry from the detail at indice with the
                ' header voucher type and point of sale.
                lstr = CodigoDeBarraAFIP(strCuit, F1CabeceraCbteTipo, F1CabeceraPtoVta, F1RespuestaDetalleCae, F1RespuestaDetalleCAEFchVto)
            End If
            ' lstr stays "" unless the guard passed, in which case it holds what CodigoDeBarraAFIP
            ' returned.
            Return lstr

        End Get

    End Property

    Public ReadOnly Property bCodigoDeBarraAFIP() As String
        Get
            ' Unlike the f1 and fe barcodes, the b, x and fx barcodes have no presence check. They
            ' always call CodigoDeBarraAFIP, even when no response is held.
            Return CodigoDeBarraAFIP(strCuit, bTipo_cbte, bPunto_vta, bRespuestaCAE, bRespuestaFch_venc_cae)

        End Get

    End Property

    ''' <summary>
    ''' Reads xtipo_cbte, xPunto_vta, xRespuestaCAE and xRespuestaFch_vence_cae at the moment of the
    ''' call. The x barcode does not depend on indice.
    ''' </summary>
    Public ReadOnly Property xCodigoDeBarraAFIP() As String
        Get
            Return CodigoDeBarraAFIP(strCuit, xtipo_cbte, xPunto_vta, xRespuestaCAE, xRespuestaFch_vence_cae)

        End Get

    End Property

    Public ReadOnly Property fxCodigoDeBarraAFIP() As String
        Get
            ' The type and point of sale come from fxCodigoTipoComprobante and fxNumeroPuntoVenta,
            ' while the CAE and its expiry come from the fx response properties above.
            Return CodigoDeBarraAFIP(strCuit, fxCodigoTipoComprobante, fxNumeroPuntoVenta, fxRespuestaCAE, fxRespuestaFechaVencimientoCAE)

        End Get

    End Property

    Public ReadOnly Property feCodigoDeBarraAFIP() As String
        Get
            Dim lstr As String = ""
            ' Same guard as in f1CodigoDeBarraAFIP, applied to aFERespuestaDetalle and indice.
            If Not aFERespuestaDetalle Is Nothing AndAlso indice + 1 <= aFERespuestaDetalle.Length Then
                ' The guard tests only aFERespuestaDetalle and indice. The four FERespuestaDetalle
                ' arguments are evaluated only after it passes.
                lstr = CodigoDeBarraAFIP(strCuit, FERespuestaDetalleTipo_cbte, FERespuestaDetallePunto_vta, FERespuestaDetalleCae, FERespuestaDetalleFecha_vto)
            End If
            Return lstr

        End Get

    End Property


    Public ReadOnly Property F1RespuestaDetalleCbteFch() As String
        Get
            Return aF1RespuestaDetalle(indice).CbteFch

        End Get

    End Property

    ''' <summary>
    ''' CAEFchVto is handed to CodigoDeBarraAFIP as stored text by f1CodigoDeBarraAFIP, whereas the
    ''' fx barcode formats its expiry from a date with yyyyMMdd.
    ''' </summary>
    Public ReadOnly Property F1RespuestaDetalleCAEFchVto() As String
        Get
            Return aF1RespuestaDetalle(indice).CAEFchVto

        End Get

    End Property

    ''' <summary>
    ''' Unlike most numeric F1 detail fields, DocNro is exposed only as text, through ToString.
    ''' </summary>
    Public ReadOnly Property F1RespuestaDetalleDocNro() As String
        Get
            Return aF1RespuestaDetalle(indice).DocNro.ToString

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleObservacionItemCantidad() As Integer
        Get
            ' Returns 0 when no F1 response is held, which lets the first-observation properties
            ' below be read before any request. indice itself is still not bounds-checked.
            If aF1RespuestaDetalle Is Nothing Then Return 0
            ' Once the array exists, indice must still lie within it, or this line throws
            ' IndexOutOfRangeException.
            Return aF1RespuestaDetalle(indice).ObservacionItemCantidad

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleCanMisMonExt() As String
        Get
            Return aF1RespuestaDetalle(indice).CanMisMonExt

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetallecondicioniva() As Integer
        Get
            ' The property name ends in condicioniva, while the field it reads is
            ' condicionivareceptor.
            Return aF1RespuestaDetalle(indice).condicionivareceptor

        End Get

    End Property

    Public ReadOnly Property FxRespuestaObservacionItemCantidad() As Integer
        Get
            ' Reads the stored count ifxObervacionItemCantidad, not afxObervacion.Length.
            ' FxRespuestaObservacionDescripcion1 and FxRespuestaObservacionCodigo1 test this count
            ' before they touch the array.
            Return ifxObervacionItemCantidad

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleObservacionCode() As Integer
        Get
            ' Observations are held in a two-dimensional array by detail and item: indice picks
            ' the detail and IndiceItem picks the observation within it.
            Return aF1RespuestaDetalleObs(indice, IndiceItem).code

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleObservacionMsg() As String
        Get
            ' IndiceItem is not checked here. It must lie within the second dimension of
            ' aF1RespuestaDetalleObs, or the read throws IndexOutOfRangeException.
            Return aF1RespuestaDetalleObs(indice, IndiceItem).msg

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleObservacionMsg1() As String
        Get
            ' The first observation is read only when the count is above zero. A detail with no
            ' observations gives "" here and 0 from F1RespuestaDetalleObservacionCode1, rather
            ' than an index error.
            If Me.F1RespuestaDetalleObservacionItemCantidad > 0 Then
                ' Index 0 in the second dimension is the first observation of the detail at
                ' indice, regardless of the current IndiceItem.
                Return aF1RespuestaDetalleObs(indice, 0).msg
            Else
                Return ""
            End If

        End Get

    End Property

    Public ReadOnly Property FxRespuestaObservacionDescripcion1() As String
        Get
            ' The fx observations form a one-dimensional list that does not depend on indice. With
            ' no observations, the description is "" and FxRespuestaObservacionCodigo1 returns 0.
            If Me.FxRespuestaObservacionItemCantidad > 0 Then
                ' Only element 0 is read, whatever the count, so this always reports the first fx
                ' observation.
                Return afxObervacion(0).descripcion
            Else
                Return ""
            End If

        End Get

    End Property

    Public ReadOnly Property FxRespuestaObservacionCodigo1() As Integer
        Get
            If Me.FxRespuestaObservacionItemCantidad > 0 Then
                Return afxObervacion(0).codigo
            Else
                Return 0
            End If

        End Get

    End Property

    Public ReadOnly Property fxListaCodigo() As Integer
        Get
            ' The fx list properties are positioned by fxIndiceItem, not by indice. Moving through
            ' a list does not change which invoice detail the other properties read, and the
            ' reverse also holds.
            Return afxLista(fxIndiceItem).codigo

        End Get

    End Property

    Public ReadOnly Property fxListaDescripcion() As String
        Get
            Return afxLista(fxIndiceItem).descripcion

        End Get

    End Property

    Public ReadOnly Property fxListaCodigo2() As String
        Get
            Return afxLista(fxIndiceItem).codigo2

        End Get

    End Property

    Public ReadOnly Property fxListaDesde() As String
        Get
            ' fecha1 and fecha2 of the entry at fxIndiceItem are exposed as fxListaDesde and
            ' fxListaHasta, both returned as stored text.
            Return afxLista(fxIndiceItem).fecha1

        End Get

    End Property

    Public ReadOnly Property fxListaHasta() As String
        Get
            Return afxLista(fxIndiceItem).fecha2

        End Get

    End Property

    Public ReadOnly Property F1RespuestaDetalleObservacionCode1() As Integer
        Get
            If Me.F1RespuestaDetalleObservacionItemCantidad > 0 Then
                Return aF1RespuestaDetalleObs(indice, 0).code
            Else
                Return 0
            End If


        End Get

    End Property

    ''' <summary>
    ''' The currency values are single fields that do not depend on indice, so they hold only the
    ''' last stored quote.
    ''' </summary>
    Public ReadOnly Property f1RespuestaMonedaId() As String
        Get

            Return strF1RespuestaMonedaId

        End Get

    End Property

    Public ReadOnly Property f1RespuestaMonedaFchCotiz() As String
        Get

            Return strF1RespuestaMonedaFchCotiz

        End Get

    End Property

    ''' <summary>
    ''' Returned as Double from iF1RespuestaMonedaCotiz, with no rounding applied here.
    ''' </summary>
    Public ReadOnly Property f1RespuestaMonedaCotiz() As Double
        Get

            Return iF1RespuestaMonedaCotiz

        End Get

    End Property


    ''' <summary>
    ''' The CAEA values from here to the end are single fields. They are independent of indice and
    ''' of the per-detail value returned by F1RespuestaDetalleCAEA.
    ''' </summary>
    Public ReadOnly Property f1RespuestaCAEA() As String

        Get

            Return strF1RespuestaCAEA

        End Get

    End Property

    Public ReadOnly Property f1RespuestaCAEAPeriodo() As Integer

        Get

            Return iF1RespuestaCAEAPeriodo

        End Get

    End Property

    Public ReadOnly Property f1RespuestaCAEAPeriodoS() As String

        Get

            ' The text forms of the CAEA period and order read the same integer fields as
            ' f1RespuestaCAEAPeriodo and f1RespuestaCAEAOrden.
            Return iF1RespuestaCAEAPeriodo.ToString

        End Get

    End Property

    Public ReadOnly Property f1RespuestaCAEAOrden() As Integer

        Get

            Return iF1RespuestaCAEAOrden

        End Get

    End Property

    Public ReadOnly Property f1RespuestaCAEAOrdenS() As String

        Get

            Return iF1RespuestaCAEAOrden.ToString

        End Get

    End Property

    Public ReadOnly Property f1RespuestaCAEAFchVigDesde() As String

        Get

            ' The validity and deadline dates are kept as text and returned without parsing or
            ' reformatting.
            Return strF1RespuestaCAEAFchVigDesde

        End Get

    End Property


    Public ReadOnly Property f1RespuestaCAEAFchVigHasta() As String

        Get

            Return strF1RespuestaCAEAFchVigHasta

        End Get

    End Property


    Public ReadOnly Property f1RespuestaCAEAFchTopeInf() As String

        Get

            Return strF1RespuestaCAEAFchTopeInf

        End Get

    End Property

    ''' <summary>
    ''' f1RespuestaCAEAFchProceso and F1RespuestaFchProceso read different fields, so setting one
    ''' processing text never changes the other.
    ''' </summary>
    Public ReadOnly Property f1RespuestaCAEAFchProceso() As String

        Get

            Return strF1RespuestaCAEAFchProceso

        End Get

    End Property

#End Region

End Class
