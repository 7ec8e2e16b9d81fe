' Holds the data for several electronic-invoicing requests and responses as properties of Factura
' that read and write its backing fields. The ...Cantidad properties store a count and resize the
' matching array. Some keep the entries already loaded and others discard them. The per-element
' properties read or write one field of the array element picked by a shared index field such as
' xIndiceItem, IndiceItem, dIndiceItem or indice. A caller therefore sets the count first, then
' the index, then the element fields, because resizing after filling can wipe them. Most
' string-typed twins of numeric values parse their text and turn an empty string into zero, and
' setting bVersion, directly or through fxVersion, also resets f1Indice and F1CabeceraCantReg.
Imports Microsoft.Win32

Partial Public Class Factura

#Region "Facturacion electronica FEX"
    'TOTAL DE ERRORES devueltos
#Region "FEX Errores"
#Region "Cantidad Errores"
    'ERRORES minimos
    'ERRORES
    Public Property TErrorItemCantidad() As Integer
        Get
            ' The getter returns the last count stored by the setter; it does not measure
            ' atErrores, so the two agree only while the array is sized through this property.
            Return iTErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            iTErrorItemCantidad = value
            ' Setting the count resizes the array to indexes 0 to value-1 and keeps the entries below
            ' it, so the loaders grow it list by list. A count of 0 gives an empty array. A negative
            ' count fails, because the upper bound would fall below -1.
            ReDim Preserve atErrores(value - 1)
        End Set
    End Property

    'ERRORES remito 

    Public Property rcErrorItemCantidad() As Integer
        Get
            Return ircErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            ircErrorItemCantidad = value
            ' This follows the same rule as TErrorItemCantidad: arcErrores is resized and keeps the
            ' entries below the new size.
            ReDim Preserve arcErrores(value - 1)
        End Set
    End Property
    'ERRORES fecha 

    Public Property fecErrorItemCantidad() As Integer
        Get
            Return ifecErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            ifecErrorItemCantidad = value
            ' afecErrores is resized to the new count, and the entries below it are kept.
            ReDim Preserve afecErrores(value - 1)
        End Set
    End Property
    'ERRORES LUM 

    Public Property lumErrorItemCantidad() As Integer
        Get
            Return ilumErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            ilumErrorItemCantidad = value
            ' alumErrores is resized to the new count, and the entries below it are kept.
            ReDim Preserve alumErrores(value - 1)
        End Set
    End Property

    'ERRORES cpe

    Public Property cpeErrorItemCantidad() As Integer
        Get
            Return icpeErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            ' acpeErrores is resized to the new count, and the entries below it are kept.
            icpeErrorItemCantidad = value
            ReDim Preserve acpeErrores(value - 1)
        End Set
    End Property
    ''' <summary>
    ''' This is declared Friend, so only code in the same assembly can use it. Its getter reads the
    ''' same counter as cpeErrorItemCantidad, so both always report one value.
    ''' </summary>
    Friend Property cpe2ErrorItemCantidad() As Integer
        Get
            Return icpeErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            ' This shares icpeErrorItemCantidad and acpeErrores with cpeErrorItemCantidad. Setting
            ' either one resizes the same error array and keeps its entries below the new count.
            icpeErrorItemCantidad = value
            ReDim Preserve acpeErrores(value - 1)
        End Set
    End Property

    'ERRORES cc

    Public Property ccErrorItemCantidad() As Integer
        Get
            Return iccErrorItemCantidad
        End Get
        Set(ByVal value As Integer)
            ' accErrores is resized to the new count, and the entries below it are kept.
            iccErrorItemCantidad = value
            ReDim Preserve accErrores(value - 1)
        End Set
    End Property

    'ESPECIE idem ctg
    Public Property g1EspecieItemCantidad() As Integer
        Get
            Return igEspecieItemCantidad
        End Get
        Set(ByVal value As Integer)
            igEspecieItemCantidad = value
            ' Unlike the error counts, this ReDim has no Preserve, so every assignment discards
            ' all loaded entries. For example, setting 3 after two entries were filled gives
            ' indexes 0 to 2, all at default values, and setting the same count again also clears
            ' the array.
            ReDim agEspecie(value - 1)
        End Set
    End Property

    'provincias
    Public Property gProvinciaItemCantidad() As Integer
        Get
            Return igProvinciaItemCantidad
        End Get
        Set(ByVal value As Integer)
            igProvinciaItemCantidad = value
            ' gProvinciaItemCantidad and g1ProvinciaItemCantidad share igProvinciaItemCantidad and
            ' agProvincia. Setting either one rebuilds the array empty for both, and reading
            ' either returns the last count set through whichever was used.
            ReDim agProvincia(value - 1)
        End Set
    End Property
    ''' <summary>
    ''' This is the second name for the province count. The setter below repeats the non-preserving
    ''' ReDim, so loaded provinces are lost whenever it is assigned.
    ''' </summary>
    Public Property g1ProvinciaItemCantidad() As Integer
        Get
            Return igProvinciaItemCantidad
        End Get
        Set(ByVal value As Integer)
            igProvinciaItemCantidad = value
            ReDim agProvincia(value - 1)
        End Set
    End Property
    'localidad
    Public Property gLocalidadItemCantidad() As Integer
        Get
            Return igLocalidadItemCantidad
        End Get
        Set(ByVal value As Integer)
            igLocalidadItemCantidad = value
            ' This has no Preserve either, so agLocalidad comes back with value default elements
            ' and earlier entries are gone. g1LocalidadItemCantidad below touches the same field
            ' and array.
            ReDim agLocalidad(value - 1)
        End Set
    End Property
    ''' <summary>
    ''' This shares igLocalidadItemCantidad and agLocalidad with gLocalidadItemCantidad, so either
    ''' name sizes and clears the same locality list.
    ''' </summary>
    Public Property g1LocalidadItemCantidad() As Integer
        Get
            Return igLocalidadItemCantidad
        End Get
        Set(ByVal value As Integer)
            igLocalidadItemCantidad = value
            ReDim agLocalidad(value - 1)
        End Set
    End Property
    'todas las localidad vacio 
    Public Property gLocalidadTodasItemCantidad() As Integer
        Get
            Return igLocalidadTodasItemCantidad
        End Get
        Set(ByVal value As Integer)

            ' A count of 0 takes the plain ReDim branch and leaves agLocalidadTodas empty. Any
            ' other count resizes while keeping the entries below it. Going from 5 to 8 keeps
            ' indexes 0 to 4 and adds 5 to 7 at default values, and going from 8 to 3 drops
            ' indexes 3 to 7.
            If value = 0 Then
                igLocalidadTodasItemCantidad = value
                ReDim agLocalidadTodas(value - 1)
            Else

                igLocalidadTodasItemCantidad = value
                ReDim Preserve agLocalidadTodas(value - 1)

            End If


        End Set
    End Property
    ''' <summary>
    ''' This shares igLocalidadTodasItemCantidad and agLocalidadTodas with
    ''' gLocalidadTodasItemCantidad and repeats its branch logic, so either name can grow or empty
    ''' the same list.
    ''' </summary>
    Public Property g1LocalidadTodasItemCantidad() As Integer
        Get
            Return igLocalidadTodasItemCantidad
        End Get
        Set(ByVal value As Integer)

            If value = 0 Then
                igLocalidadTodasItemCantidad = value
                ReDim agLocalidadTodas(value - 1)
            Else

                igLocalidadTodasItemCantidad = value
                ReDim Preserve agLocalidadTodas(value - 1)

            End If

        End Set
    End Property
    'remito

    'habilita el reseteo inidices y contador datos en cabecera multiples REMITOs
    Public Property rtcantidad() As Integer
        Get
            Return irtCantidad
        End Get
        Set(ByVal value As Integer)


            ' The array resized here is the remito member inside arbaremito, changed in place. A
            ' count of 0 empties it, and a positive count keeps the remitos below the new size.
            ' Appending one remito therefore means setting rtcantidad to the old count plus one
            ' before filling the new last slot.
            If value = 0 Then
                irtCantidad = value
                ReDim arbaremito.remito(value - 1)
            Else
                irtCantidad = value
                ReDim Preserve arbaremito.remito(value - 1)
            End If


        End Set
    End Property

    'COSECHA idem ctg
    Public Property gCosechaItemCantidad() As Integer
        Get
            Return igCosechaItemCantidad
        End Get
        Set(ByVal value As Integer)
            igCosechaItemCantidad = value
            ' This resize discards any loaded harvest entries and leaves value default elements.
            ' g1CosechaItemCantidad below shares the same counter and array, so assigning either
            ' one clears the list.
            ReDim agCosecha(value - 1)
        End Set
    End Property
    'COSECHA idem ctg
    Public Property g1CosechaItemCantidad() As Integer
        Get
            ' This reads the same igCosechaItemCantidad as gCosechaItemCantidad, so it reports
            ' whichever count was set last through either name.
            Return igCosechaItemCantidad
        End Get
        Set(ByVal value As Integer)
            igCosechaItemCantidad = value
            ReDim agCosecha(value - 1)
        End Set
    End Property
    'g1establecimiento 
    Public Property g1EstablecimientoItemCantidad() As Integer
        Get
            Return igEstablecimientoItemCantidad
        End Get
        Set(ByVal value As Integer)
            igEstablecimientoItemCantidad = value
            ' agEstablecimiento is rebuilt without Preserve, so it must be sized before its
            ' entries are filled; setting it again afterwards clears them.
            ReDim agEstablecimiento(value - 1)
        End Set
    End Property
    Public Property g1CTGConsultaItemCantidad() As Integer
        Get
            Return ig1CTGConsultaItemCantidad
        End Get
        Set(ByVal value As Integer)
            ig1CTGConsultaItemCantidad = value
            ' ag1Consulta is recreated with value default elements on each assignment, and earlier
            ' results are dropped.
            ReDim ag1Consulta(value - 1)
        End Set
    End Property

    'PERMISO
    '
    Public Property xPermisoCantidad() As Integer
        Get
            Return ixPermisoCantidad
        End Get
        Set(ByVal value As Integer)
            ixPermisoCantidad = value
            ' axPermisos is rebuilt empty, so set this count before filling permits. The xPERMISO_
            ' properties address the array through xIndiceItem, which must stay below this count
            ' or an IndexOutOfRangeException follows.
            ReDim axPermisos(value - 1)
        End Set
    End Property
    '
    Public Property xPermisoNoInformar() As Integer
        Get
            Return ixPermisoNoInformar
        End Get
        Set(ByVal value As Integer)
            ' This only stores the number. It does not resize axPermisos and is independent of
            ' xPermisoCantidad.
            ixPermisoNoInformar = value
        End Set
    End Property

    'permiso cmp asocs       'permisos


    Public Property xCmps_asocCantidad() As Integer
        Get
            Return ixCmps_asocCantidad
        End Get
        Set(ByVal value As Integer)
            ixCmps_asocCantidad = value
            ' axCmps_asocs is rebuilt without Preserve. Its elements are addressed through
            ' xIndiceItem, the same index used for axItems and axPermisos, so one index value
            ' selects a position in all three lists.
            ReDim axCmps_asocs(value - 1)
        End Set
    End Property

    'ITEMS fex
    Public Property sItemCantidad() As Integer
        Get
            Return iItemCantidad
        End Get
        Set(ByVal value As Integer)
            iItemCantidad = value
            ' asItem is rebuilt without Preserve, and the sItem... properties read and write it at
            ' IndiceItem. Changing the count after items are filled discards them all.
            ReDim asItem(value - 1)
        End Set
    End Property
#End Region

    'DETALLE leche
    'familia en el item


    Public Property dFamiliaCodigo() As String
        Get
            ' The element is chosen by dIndiceItem. An index outside adFamilia raises
            ' IndexOutOfRangeException, and an unallocated array raises NullReferenceException, in
            ' both the getter and the setter.
            Return adFamilia(dIndiceItem).codigo

        End Get
        Set(ByVal value As String)
            adFamilia(dIndiceItem).codigo = value
        End Set
    End Property
    Public Property dFamiliaCantidad() As Integer
        Get
            Return adFamilia(dIndiceItem).cantidad

        End Get
        Set(ByVal value As Integer)
            adFamilia(dIndiceItem).cantidad = value
        End Set
    End Property

#End Region

#Region "Facturacion Electronica FEX"
    'ITEMS DEL COMPROBANTE
#Region "Item FEX"

    Public Property xITEMPro_codigo() As String
        Get
            ' Assigning axItems(xIndiceItem).pro_codigo changes the stored element directly, even
            ' if the element type is a structure, because an array element is a variable. The same
            ' holds for every per-element setter in this file.
            Return axItems(xIndiceItem).pro_codigo
        End Get
        Set(ByVal value As String)
            axItems(xIndiceItem).pro_codigo = value
        End Set
    End Property
    Public Property xActividadId() As String
        Get
            ' axActividdes is indexed by the same xIndiceItem as axItems, so activity i is read
            ' and written alongside item i. The numeric id comes back as text.
            Return axActividdes(xIndiceItem).id.ToString
        End Get
        Set(ByVal value As String)
            ' An empty string is stored as id 0, so reading it back gives "0". Text that is not an
            ' integer makes CInt throw InvalidCastException, and a value beyond Integer range
            ' throws OverflowException.
            If value = "" Then value = "0"
            axActividdes(xIndiceItem).id = CInt(value)
        End Set
    End Property
    'detalle 
    Public Property xITEMPro_ds() As String
        Get
            Return axItems(xIndiceItem).pro_ds
        End Get
        Set(ByVal value As String)
            axItems(xIndiceItem).pro_ds = value
        End Set
    End Property

    Public Property xITEMPro_qty() As Double
        Get
            Return axItems(xIndiceItem).pro_qty
        End Get
        Set(ByVal value As Double)
            axItems(xIndiceItem).pro_qty = value
        End Set
    End Property

    Public Property xITEMPro_bonificacion() As Double
        Get
            Return axItems(xIndiceItem).pro_bonificacion
        End Get
        Set(ByVal value As Double)
            axItems(xIndiceItem).pro_bonificacion = value
        End Set
    End Property

    Public Property xITEMPro_umed() As Integer
        Get
            Return axItems(xIndiceItem).pro_umed
        End Get
        Set(ByVal value As Integer)
            axItems(xIndiceItem).pro_umed = value
        End Set
    End Property

    Public Property xITEMPro_precio_uni() As Double
        Get
            Return axItems(xIndiceItem).pro_precio_uni
        End Get
        Set(ByVal value As Double)
            axItems(xIndiceItem).pro_precio_uni = value
        End Set
    End Property

    ''' <summary>
    ''' The item price is stored exactly as given. Nothing here derives it from pro_qty,
    ''' pro_precio_uni or pro_bonificacion, so the caller must keep those values consistent.
    ''' </summary>
    Public Property xITEMPro_precio_item() As Double
        Get
            Return axItems(xIndiceItem).pro_precio_item
        End Get
        Set(ByVal value As Double)
            axItems(xIndiceItem).pro_precio_item = value
        End Set
    End Property

#End Region

    'ITEMS DEL COMPROBANTE ASOCIADO

#Region "Cmp asoc FEX"
    Public Property xCMPS_ASOC_cbte_tipo() As Integer
        Get
            Return axCmps_asocs(xIndiceItem).cbte_punto_vta
        End Get
        Set(ByVal value As Integer)
            axCmps_asocs(xIndiceItem).cbte_punto_vta = value
        End Set
    End Property

    Public Property xCMPS_ASOC_cbte_cuit() As String
        Get
            ' The CUIT is held as a number and returned with ToString, so leading zeros in the
            ' text that was set are not kept.
            Return axCmps_asocs(xIndiceItem).cuit.ToString
        End Get
        Set(ByVal value As String)
            ' An empty string becomes 0. CLng accepts numbers wider than an Integer, such as
            ' 11-digit values, and non-numeric text throws InvalidCastException.
            If value = "" Then value = "0"
            axCmps_asocs(xIndiceItem).cuit = CLng(value)
        End Set
    End Property

    Public Property xCMPS_ASOC_cbte_punto_venta() As Integer
        Get
            Return axCmps_asocs(xIndiceItem).cbte_tipo
        End Get
        Set(ByVal value As Integer)
            axCmps_asocs(xIndiceItem).cbte_tipo = value
        End Set
    End Property

    Public Property xCMPS_ASOC_cbte_nro() As Integer
        Get
            ' The value is narrowed with CInt, so a stored number above the Integer range, such as
            ' 3000000000 set through xCMPS_ASOC_cbte_nroS, makes this getter throw
            ' OverflowException. The string twin reads the full range.
            Return CInt(axCmps_asocs(xIndiceItem).cbte_nro)
        End Get
        Set(ByVal value As Integer)
            axCmps_asocs(xIndiceItem).cbte_nro = value
        End Set
    End Property
    Public Property xCMPS_ASOC_cbte_nroS() As String
        Get
            Return axCmps_asocs(xIndiceItem).cbte_nro.ToString
        End Get
        Set(ByVal value As String)
            ' An empty string is stored as 0. Otherwise CLng parses the text, which allows numbers
            ' beyond Integer range for the same cbte_nro field.
            If value = "" Then value = "0"
            axCmps_asocs(xIndiceItem).cbte_nro = CLng(value)
        End Set
    End Property
#End Region

    'PERMISO

#Region "Permisos FEX"

    Public Property xPERMISO_id_permiso() As String
        Get
            ' The element is picked by xIndiceItem within axPermisos, so xPermisoCantidad must
            ' have sized the array above that index first.
            Return axPermisos(xIndiceItem).id_permiso
        End Get
        Set(ByVal value As String)
            axPermisos(xIndiceItem).id_permiso = value
        End Set
    End Property
    Public Property xPERMISO_dst_merc() As Integer
        Get
            Return axPermisos(xIndiceItem).dst_merc
        End Get
        Set(ByVal value As Integer)
            axPermisos(xIndiceItem).dst_merc = value
        End Set
    End Property

#End Region

#End Region

    'ITEMS fex

#Region "Items Producto y ServicioFEX"
    Public Property bITEMpro_codigo_ncm() As String
        Get
            ' abProductoItem is indexed by IndiceItem, the same index used for asItem. Moving
            ' IndiceItem therefore moves both the product list and the insurance list at once.
            Return abProductoItem(IndiceItem).pro_codigo_ncm
        End Get
        Set(ByVal value As String)
            abProductoItem(IndiceItem).pro_codigo_ncm = value
        End Set
    End Property
    Public Property bITEMpro_codigo_sec() As String
        Get
            Return abProductoItem(IndiceItem).pro_codigo_sec
        End Get
        Set(ByVal value As String)
            abProductoItem(IndiceItem).pro_codigo_sec = value
        End Set
    End Property
    Public Property bITEMpro_ds() As String
        Get
            Return abProductoItem(IndiceItem).pro_ds
        End Get
        Set(ByVal value As String)
            abProductoItem(IndiceItem).pro_ds = value
        End Set
    End Property
    Public Property bITEMpro_qty() As Double
        Get
            Return abProductoItem(IndiceItem).pro_qty
        End Get
        Set(ByVal value As Double)
            abProductoItem(IndiceItem).pro_qty = value
        End Set
    End Property
    Public Property bITEMpro_umed() As Integer
        Get
            Return abProductoItem(IndiceItem).pro_umed
        End Get
        Set(ByVal value As Integer)
            abProductoItem(IndiceItem).pro_umed = value
        End Set
    End Property
    Public Property bITEMpro_precio_uni() As Double
        Get
            Return abProductoItem(IndiceItem).pro_precio_uni
        End Get
        Set(ByVal value As Double)
            abProductoItem(IndiceItem).pro_precio_uni = value
        End Set
    End Property
    Public Property bITEMimp_bonif() As Double
        Get
            Return abProductoItem(IndiceItem).imp_bonif
        End Get
        Set(ByVal value As Double)
            abProductoItem(IndiceItem).imp_bonif = value
        End Set
    End Property
    ''' <summary>
    ''' imp_total is stored as given. It is not computed from pro_qty times pro_precio_uni minus
    ''' imp_bonif.
    ''' </summary>
    Public Property bITEMimp_total() As Double
        Get
            Return abProductoItem(IndiceItem).imp_total
        End Get
        Set(ByVal value As Double)
            abProductoItem(IndiceItem).imp_total = value
        End Set
    End Property
#End Region

#Region "Item Seguro FEX"
    Public Property sItemPoliza() As String
        Get
            ' This reads asItem at IndiceItem, so sItemCantidad must already exceed IndiceItem, or
            ' IndexOutOfRangeException results.
            Return asItem(IndiceItem).poliza
        End Get
        Set(ByVal value As String)
            asItem(IndiceItem).poliza = value
        End Set
    End Property
    Public Property sItemEndoso() As String
        Get
            Return asItem(IndiceItem).endoso
        End Get
        Set(ByVal value As String)
            asItem(IndiceItem).endoso = value
        End Set
    End Property
    Public Property sItemds() As String
        Get
            Return asItem(IndiceItem).ds
        End Get
        Set(ByVal value As String)
            asItem(IndiceItem).ds = value
        End Set
    End Property
    Public Property sItemqty() As Double
        Get
            Return asItem(IndiceItem).qty
        End Get
        Set(ByVal value As Double)
            asItem(IndiceItem).qty = value
        End Set
    End Property
    Public Property sItemprecio_uni() As Double
        Get
            Return asItem(IndiceItem).precio_uni
        End Get
        Set(ByVal value As Double)
            asItem(IndiceItem).precio_uni = value
        End Set
    End Property
    Public Property sItemimp_bonif() As Double
        Get
            Return asItem(IndiceItem).imp_bonif
        End Get
        Set(ByVal value As Double)
            asItem(IndiceItem).imp_bonif = value
        End Set
    End Property
    Public Property sItemimp_total() As Double
        Get
            Return asItem(IndiceItem).imp_total
        End Get
        Set(ByVal value As Double)
            asItem(IndiceItem).imp_total = value
        End Set
    End Property
    Public Property sItemimp_moneda_vaseg() As String
        Get
            Return asItem(IndiceItem).imp_moneda_vaseg
        End Get
        Set(ByVal value As String)
            asItem(IndiceItem).imp_moneda_vaseg = value
        End Set
    End Property
    ''' <summary>
    ''' The insured value and its currency code are stored independently; no conversion or check
    ''' between them happens here.
    ''' </summary>
    Public Property sItemimp_valor_aseg() As Double
        Get
            Return asItem(IndiceItem).imp_valor_aseg
        End Get
        Set(ByVal value As Double)
            asItem(IndiceItem).imp_valor_aseg = value
        End Set
    End Property

    ''' <summary>
    ''' The VAT id belongs to the current asItem element. bITEMIva_id below writes the matching
    ''' field of abProductoItem at the same IndiceItem.
    ''' </summary>
    Public Property sItemIva_id() As Integer
        Get
            Return asItem(IndiceItem).iva_id
        End Get
        Set(ByVal value As Integer)
            asItem(IndiceItem).iva_id = value
        End Set
    End Property

    Public Property bITEMIva_id() As Integer
        Get
            Return abProductoItem(IndiceItem).iva_id
        End Get
        Set(ByVal value As Integer)
            abProductoItem(IndiceItem).iva_id = value
        End Set
    End Property


#End Region

    'COMPROBANTE FEX
    'tipo de documento, numero..
#Region "Comprobante"
    Public Property bTipo_Doc() As Integer

        Get
            Return iBtipo_doc
        End Get
        Set(ByVal value As Integer)
            iBtipo_doc = value
        End Set
    End Property
    Public Property bNro_doc() As String
        Get
            ' The document number is held as a number, so reading it returns the canonical digits
            ' without leading zeros or separators.
            Return lbnro_doc.ToString
        End Get
        Set(ByVal value As String)
            ' An empty string stores 0, and non-numeric text makes CLng throw
            ' InvalidCastException. sNro_doc below follows the same rule for its own field.
            If value = "" Then value = "0"
            lbnro_doc = CLng(value)
        End Set
    End Property
    Public Property bCanMisMonExt() As String
        Get
            Return strbCanMisMonExt
        End Get
        Set(ByVal value As String)
            strbCanMisMonExt = value
        End Set
    End Property
    Public Property bCondicionIvaReceptor() As Integer
        Get
            Return ibCondicionIvaReceptor
        End Get
        Set(ByVal value As Integer)
            ibCondicionIvaReceptor = value
        End Set
    End Property
    Public Property bZona() As Integer
        Get
            Return ibZona
        End Get
        Set(ByVal value As Integer)
            ibZona = value
        End Set
    End Property
    Public Property bTipo_cbte() As Integer
        Get
            Return ibtipo_cbte
        End Get
        Set(ByVal value As Integer)
            ibtipo_cbte = value
        End Set
    End Property
    Public Property bPunto_vta() As Integer
        Get
            Return ibpunto_vta
        End Get
        Set(ByVal value As Integer)
            ibpunto_vta = value
        End Set
    End Property
    Public Property bcbte_nro() As Integer
        Get
            Return ibCbte_numero
        End Get
        Set(ByVal value As Integer)
            ibCbte_numero = value
        End Set
    End Property
    Public Property bImp_total() As Double
        Get
            Return ibimp_total
        End Get
        Set(ByVal value As Double)
            ibimp_total = value
        End Set
    End Property
    Public Property bVersion() As Integer
        Get
            Return ibVersion
        End Get
        Set(ByVal value As Integer)
            ibVersion = value

            ' Setting the version also puts f1Indice back to 0 and assigns 1 to F1CabeceraCantReg.
            ' Setting it after those were advanced resets them, so it belongs at the start of
            ' filling the related header data.
            f1Indice = 0
            F1CabeceraCantReg = 1


        End Set
    End Property
    Public Property fxVersion() As Integer
        Get
            ' This goes through the bVersion property rather than its field, so setting fxVersion
            ' triggers the same reset of f1Indice and F1CabeceraCantReg.
            Return bVersion
        End Get
        Set(ByVal value As Integer)
            bVersion = value
        End Set
    End Property


    Public Property rcVersion() As Integer
        Get
            Return ircVersion
        End Get
        Set(ByVal value As Integer)
            ircVersion = value
        End Set
    End Property


    Public Property cpeVersion() As Integer
        Get
            Return icpeVersion
        End Get
        Set(ByVal value As Integer)
            icpeVersion = value
        End Set
    End Property


    Public Property xVersion() As Integer
        Get
            Return ixVersion
        End Get
        Set(ByVal value As Integer)
            ' Unlike bVersion, this setter only stores the value and resets no index or counter.
            ixVersion = value

        End Set
    End Property


    Public Property p1Version() As Integer
        Get
            Return ip1version
        End Get
        Set(ByVal value As Integer)
            ip1version = value
        End Set
    End Property
    Public Property g1Version() As Integer
        Get
            Return ig1Version
        End Get
        Set(ByVal value As Integer)
            ig1Version = value
        End Set
    End Property
    Public Property lpgVersion() As Integer
        Get
            Return ilpgVersion
        End Get
        Set(ByVal value As Integer)
            ilpgVersion = value
        End Set
    End Property
    Public Property lpgPDF() As String
        Get
            Return ilpgPDF
        End Get
        Set(ByVal value As String)
            ilpgPDF = value
        End Set
    End Property
    Public Property lumPDF() As String
        Get
            Return ilumPDF
        End Get
        Set(ByVal value As String)
            ilumPDF = value
        End Set
    End Property


    Public Property lspPDF() As String
        Get
            Return ilspPDF
        End Get
        Set(ByVal value As String)
            ilspPDF = value
        End Set
    End Property
    Public Property bImp_total_conc() As Double
        Get
            Return ibimp_total_conc
        End Get
        Set(ByVal value As Double)
            ibimp_total_conc = value
        End Set
    End Property
    Public Property bImp_neto() As Double
        Get
            Return ibimp_neto
        End Get
        Set(ByVal value As Double)
            ibimp_neto = value
        End Set
    End Property
    Public Property bimpto_liq() As Double
        Get
            Return ibimpto_liq
        End Get
        Set(ByVal value As Double)
            ibimpto_liq = value
        End Set
    End Property
    Public Property bimpto_liq_rni() As Double
        Get
            Return ibimpto_liq_rni
        End Get
        Set(ByVal value As Double)
            ibimpto_liq_rni = value
        End Set
    End Property

    Public Property bimp_op_ex() As Double
        Get
            Return ibimp_op_ex
        End Get
        Set(ByVal value As Double)
            ibimp_op_ex = value
        End Set
    End Property

    Public Property bImp_perc() As Double
        Get
            Return ibImp_perc
        End Get
        Set(ByVal value As Double)
            ibImp_perc = value
        End Set
    End Property
    Public Property bImp_perc_mun() As Double
        Get
            Return ibImp_perc_mun
        End Get
        Set(ByVal value As Double)
            ibImp_perc_mun = value
        End Set
    End Property
    Public Property bImp_iibb() As Double
        Get
            Return ibimp_iibb
        End Get
        Set(ByVal value As Double)
            ibimp_iibb = value
        End Set
    End Property
    Public Property bImp_internos() As Double
        Get
            Return ibImp_internos
        End Get
        Set(ByVal value As Double)
            ibImp_internos = value
        End Set
    End Property
    'Moneda
    Public Property bImp_moneda_id() As String
        Get
            Return ibImp_moneda_id
        End Get
        Set(ByVal value As String)
            ibImp_moneda_id = value
        End Set
    End Property
    Public Property bImp_moneda_ctz() As Double
        Get
            Return ibImp_moneda_ctz
        End Get
        Set(ByVal value As Double)
            ibImp_moneda_ctz = value
        End Set
    End Property


    'FECHA
    Public Property bFecha_cbte() As String
        Get
            ' Dates are kept as the text supplied. No format or validity check happens here, so
            ' whatever string is set is what later code receives.
            Return strbFecha_cbte
        End Get
        Set(ByVal value As String)
            strbFecha_cbte = value
        End Set
    End Property

    Public Property bFecha_vto_pago() As String
        Get
            Return strbFecha_vto_pago
        End Get
        Set(ByVal value As String)
            strbFecha_vto_pago = value
        End Set
    End Property
    'fecha cbte asociado
    Public Property bFecha_cbte_orig() As String
        Get
            Return strbFecha_cbte_orig
        End Get
        Set(ByVal value As String)
            strbFecha_cbte_orig = value
        End Set
    End Property
    Public Property bFecha_cbte_cae() As String
        Get
            Return strBFecha_cbte_cae
        End Get
        Set(ByVal value As String)
            strBFecha_cbte_cae = value
        End Set
    End Property
    'fecha aplicacion
    Public Property bFecha_cae() As String
        Get
            Return strbFecha_cae
        End Get
        Set(ByVal value As String)
            strbFecha_cae = value
        End Set
    End Property

#End Region


    Public Property sTipo_Doc() As Integer
        Get
            Return istipo_doc
        End Get
        Set(ByVal value As Integer)
            istipo_doc = value
        End Set
    End Property
    Public Property sNro_doc() As String
        Get
            Return lsnro_doc.ToString
        End Get
        Set(ByVal value As String)
            ' An empty string becomes 0 and other text is parsed with CLng, as in bNro_doc, but it
            ' is stored in the separate lsnro_doc field.
            If value = "" Then value = "0"
            lsnro_doc = CLng(value)
        End Set
    End Property
    Public Property sTipo_cbte() As Integer
        Get
            Return istipo_cbte
        End Get
        Set(ByVal value As Integer)
            istipo_cbte = value
        End Set
    End Property
    Public Property sPunto_vta() As Integer
        Get
            Return ispunto_vta
        End Get
        Set(ByVal value As Integer)
            ispunto_vta = value
        End Set
    End Property
    Public Property scbte_nro() As Integer
        Get
            Return isCbte_numero
        End Get
        Set(ByVal value As Integer)
            isCbte_numero = value
        End Set
    End Property
    Public Property sImp_total() As Double
        Get
            Return isimp_total
        End Get
        Set(ByVal value As Double)
            isimp_total = value
        End Set
    End Property
    Public Property sImp_total_conc() As Double
        Get
            Return isimp_total_conc
        End Get
        Set(ByVal value As Double)
            isimp_total_conc = value
        End Set
    End Property
    Public Property sImp_neto() As Double
        Get
            Return isimp_neto
        End Get
        Set(ByVal value As Double)
            isimp_neto = value
        End Set
    End Property
    Public Property simpto_liq() As Double
        Get
            Return isimpto_liq
        End Get
        Set(ByVal value As Double)
            isimpto_liq = value
        End Set
    End Property
    Public Property simpto_liq_rni() As Double
        Get
            Return isimpto_liq_rni
        End Get
        Set(ByVal value As Double)
            isimpto_liq_rni = value
        End Set
    End Property
    Public Property simp_op_ex() As Double
        Get
            Return isimp_op_ex
        End Get
        Set(ByVal value As Double)
            isimp_op_ex = value
        End Set
    End Property
    Public Property sImp_perc() As Double
        Get
            Return isImp_perc
        End Get
        Set(ByVal value As Double)
            isImp_perc = value
        End Set
    End Property
    Public Property sImp_perc_mun() As Double
        Get
            Return isImp_perc_mun
        End Get
        Set(ByVal value As Double)
            isImp_perc_mun = value
        End Set
    End Property
    Public Property sImp_iibb() As Double
        Get
            Return isimp_iibb
        End Get
        Set(ByVal value As Double)
            isimp_iibb = value
        End Set
    End Property
    Public Property sImp_internos() As Double
        Get
            Return isImp_internos
        End Get
        Set(ByVal value As Double)
            isImp_internos = value
        End Set
    End Property
    'moneda
    Public Property sImp_moneda_id() As String
        Get
            Return isImp_moneda_id
        End Get
        Set(ByVal value As String)
            isImp_moneda_id = value
        End Set
    End Property
    Public Property sImp_moneda_ctz() As Double
        Get
            Return isImp_moneda_ctz
        End Get
        Set(ByVal value As Double)
            isImp_moneda_ctz = value
        End Set
    End Property
    'fiscal
    Public Property sImp_otrib_prov() As Double
        Get
            Return isImp_otrib_prov
        End Get
        Set(ByVal value As Double)
            isImp_otrib_prov = value
        End Set
    End Property

    Public Property sFecha_cbte() As String
        Get
            Return strsFecha_cbte
        End Get
        Set(ByVal value As String)
            strsFecha_cbte = value
        End Set
    End Property
    Public Property sFecha_cbte_orig() As String
        Get
            Return strsFecha_cbte_orig
        End Get
        Set(ByVal value As String)
            strsFecha_cbte_orig = value
        End Set
    End Property
    Public Property sFecha_cbte_cae() As String
        Get
            Return strsFecha_cbte_cae
        End Get
        Set(ByVal value As String)
            strsFecha_cbte_cae = value
        End Set
    End Property

    Public Property sFecha_cae() As String
        Get
            Return strsFecha_cae
        End Get
        Set(ByVal value As String)
            strsFecha_cae = value
        End Set
    End Property

#Region "dato extra"


#Region "Solicitud de Rol"
    Public Property dRol() As String
        Get
            Return strdRol
        End Get
        Set(ByVal value As String)
            strdRol = value
        End Set
    End Property

    Public Property dTipoAgente() As String
        Get
            Return strdTipoAgente
        End Get
        Set(ByVal value As String)
            strdTipoAgente = value
        End Set
    End Property

    Public Property dNroLegajo() As String
        Get
            Return strdNroLegajo
        End Get
        Set(ByVal value As String)
            strdNroLegajo = value
        End Set
    End Property


    Public Property dFechaHoraAcept() As Date
        Get
            ' This property and dFechaHoraAceptS share strdFechaHoraAcept. One exposes the full
            ' Date, and the other exposes a day-only text form.
            Return strdFechaHoraAcept
        End Get
        Set(ByVal value As Date)
            strdFechaHoraAcept = value
        End Set
    End Property
    Public Property dFechaHoraAceptS() As String
        Get
            ' Formatting with yyyyMMdd drops the time of day, so a value set through
            ' dFechaHoraAcept with a time reads back here as only its date digits.
            Return strdFechaHoraAcept.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            ' An empty string falls back to the fixed date in the code. Any other text must be
            ' exactly eight digits in year, month, day order. A Nothing provider means the current
            ' culture, and text with separators or a time part throws FormatException.
            If value = "" Then
                strdFechaHoraAcept =
                    Date.ParseExact("20010101", "yyyyMMdd", Nothing)
            Else
                strdFechaHoraAcept =
                    Date.ParseExact(value,
                                    "yyyyMMdd", Nothing)
            End If

        End Set
    End Property
    Public Property dCuitDeclarante() As String
        Get
            Return strdCuitDeclarante
        End Get
        Set(ByVal value As String)
            strdCuitDeclarante = value
        End Set
    End Property


    Public Property dCuitPSad() As String
        Get
            Return strdCuitPSad
        End Get
        Set(ByVal value As String)
            strdCuitPSad = value
        End Set
    End Property



    Public Property dCuitIE() As String
        Get
            Return strdCuitIE
        End Get
        Set(ByVal value As String)
            strdCuitIE = value
        End Set
    End Property



    Public Property dCuitATA() As String
        Get
            Return strdCuitATA
        End Get
        Set(ByVal value As String)
            strdCuitATA = value
        End Set
    End Property

    Public Property dCodigo() As String
        Get
            Return strdCodigo
        End Get
        Set(ByVal value As String)
            strdCodigo = value
        End Set
    End Property

    Public Property dURL() As String
        Get
            Return strdURL
        End Get
        Set(ByVal value As String)
            strdURL = value
        End Set
    End Property


    Public Property dTicket() As String
        Get
            Return strdTicket
        End Get
        Set(ByVal value As String)
            strdTicket = value
        End Set
    End Property

    Public Property dHashing() As String
        Get
            Return strdHashing
        End Get
        Set(ByVal value As String)
            strdHashing = value
        End Set
    End Property
    Public Property dCantidadTotal() As Integer
        Get
            Return idCantidadTotal
        End Get
        Set(ByVal value As Integer)
            idCantidadTotal = value
        End Set
    End Property
#End Region


#End Region

#End Region

#Region "Facturacion Electronica Comprobante asociado-Factura-Exportacion fexx informacion "
    Public Property xFecha_cbte() As String
        Get
            Return strxFecha_cbte
        End Get
        Set(ByVal value As String)
            strxFecha_cbte = value
        End Set
    End Property
    Public Property xFecha_pago() As String
        Get
            Return strxFecha_pago
        End Get
        Set(ByVal value As String)
            strxFecha_pago = value
        End Set
    End Property

    Public Property xPunto_vta() As Integer
        Get
            Return ixPunto_venta
        End Get
        Set(ByVal value As Integer)
            ixPunto_venta = value
        End Set
    End Property
    Public Property xtipo_cbte() As Integer
        Get
            Return ixTipo_cbte
        End Get
        Set(ByVal value As Integer)
            ixTipo_cbte = value
        End Set
    End Property
    Public Property xCbte_nro() As Long
        Get
            Return ixCbte_nro
        End Get
        Set(ByVal value As Long)
            ixCbte_nro = value
        End Set
    End Property
    Public Property xCbte_nroS() As String
        Get
            Return ixCbte_nro.ToString
        End Get
        Set(ByVal value As String)
            ' An empty string stores 0. CLng keeps numbers beyond Integer range, which matches the
            ' Long type of xCbte_nro.
            If value = "" Then value = "0"
            ixCbte_nro = CLng(value)
        End Set
    End Property
    Public Property xtipo_expo() As Integer
        Get
            Return ixTipo_expo
        End Get
        Set(ByVal value As Integer)
            ixTipo_expo = value
        End Set
    End Property
    Public Property xPermiso_existente() As String
        Get
            Return strxPermiso_existente
        End Get
        Set(ByVal value As String)
            strxPermiso_existente = value
        End Set
    End Property
    Public Property xPermiso_existenteS() As String
        Get
            Return strxPermiso_existente

        End Get
        Set(ByVal value As String)
            ' Only this setter trims, so surrounding spaces are removed here but kept when setting
            ' xPermiso_existente. Passing Nothing makes Trim throw NullReferenceException.
            value = value.Trim
            strxPermiso_existente = value
        End Set
    End Property

    Public Property xDst_cmp() As Integer
        Get
            Return ixDst_cmp
        End Get
        Set(ByVal value As Integer)
            ixDst_cmp = value
        End Set
    End Property

    Public Property xCliente() As String
        Get
            Return strxCliente
        End Get
        Set(ByVal value As String)
            strxCliente = value
        End Set
    End Property
    Public Property xCuit_pais_cliente() As Long
        Get
            Return ixCuit_pais_cliente
        End Get
        Set(ByVal value As Long)
            ixCuit_pais_cliente = value
        End Set
    End Property
    Public Property xCuit_pais_clienteS() As String
        Get
            Return ixCuit_pais_cliente.ToString
        End Get
        Set(ByVal value As String)
            ' An empty string stores 0 and other text is parsed with CLng; the getter returns the
            ' number without leading zeros.
            If value = "" Then value = "0"
            ixCuit_pais_cliente = CLng(value)
        End Set
    End Property
    Public Property xDomicilio_cliente() As String
        Get
            Return strxDomicilio_cliente
        End Get
        Set(ByVal value As String)
            strxDomicilio_cliente = value
        End Set
    End Property
    Public Property xId_impositivo() As String
        Get
            Return strxId_impositivo
        End Get
        Set(ByVal value As String)
            strxId_impositivo = value
        End Set
    End Property


    Public Property xMoneda_id() As String
        Get
            Return strxMoneda_Id
        End Get
        Set(ByVal value As String)
            strxMoneda_Id = value
        End Set
    End Property

    Public Property xCanMisMonExt() As String
        Get
            Return strxCanMisMonExt
        End Get
        Set(ByVal value As String)
            strxCanMisMonExt = value
        End Set
    End Property

    Public Property xMoneda_idS() As String
        Get
            Return strxMoneda_Id
        End Get
        Set(ByVal value As String)
            Dim vMonedaId As String = value.Trim
            ' Two padding passes left-fill the trimmed code with zeros up to three characters. "7"
            ' becomes "007", "12" becomes "012", and an empty string becomes "00", because each
            ' pass adds one zero. Codes of three or more characters are stored unchanged. A
            ' Nothing value throws NullReferenceException at Trim.
            If vMonedaId.Length < 3 Then vMonedaId = "0" & vMonedaId
            If vMonedaId.Length < 3 Then vMonedaId = "0" & vMonedaId
            strxMoneda_Id = vMonedaId
        End Set
    End Property

    Public Property xMoneda_ctz() As Double
        Get
            Return ixMoneda_ctz
        End Get
        Set(ByVal value As Double)
            ixMoneda_ctz = value
        End Set
    End Property
    Public Property xMoneda_ctzS() As String
        Get
            ' ToString uses the current culture, so the decimal separator in the returned text
            ' depends on the machine settings.
            Return ixMoneda_ctz.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            ' CDbl parses with the current culture. "1,5" and "1.5" can therefore give different
            ' results on different machines, and text that does not parse throws
            ' InvalidCastException. Empty text stores 0.
            ixMoneda_ctz = CDbl(value)
        End Set
    End Property

    Public Property xObs_comerciales() As String
        Get
            Return strxObs_comerciales
        End Get
        Set(ByVal value As String)
            strxObs_comerciales = value
        End Set
    End Property

    Public Property xImp_total() As Double
        Get
            Return ixImp_total
        End Get
        Set(ByVal value As Double)
            ixImp_total = value
        End Set
    End Property

    Public Property xObs() As String
        Get
            Return strxObs
        End Get
        Set(ByVal value As String)
            strxObs = value
        End Set
    End Property

    Public Property xForma_pago() As String
        Get
            Return strxForma_pago
        End Get
        Set(ByVal value As String)
            strxForma_pago = value
        End Set
    End Property

    Public Property xIncoTerms() As String
        Get
            Return strxIncoterms
        End Get
        Set(ByVal value As String)
            strxIncoterms = value
        End Set
    End Property

    Public Property xIncoTerms_ds() As String
        Get
            Return strxIncoterm_ds
        End Get
        Set(ByVal value As String)
            strxIncoterm_ds = value
        End Set
    End Property

    Public Property xIdioma_cbte() As String
        Get
            Return strxIdioma_cbte
        End Get
        Set(ByVal value As String)
            strxIdioma_cbte = value
        End Set
    End Property

#End Region


#Region "Reguistro de ErroresFEX"


#Region "Respuesta"
    Public ReadOnly Property FERespuestaDetalleNor_doc() As String
        Get
            ' The response detail is read at indice, the same index the FEDetalle properties use,
            ' so one position addresses both request and response details. These response
            ' properties are read-only here.
            Return aFERespuestaDetalle(indice).nro_doc.ToString
        End Get

    End Property

    Public ReadOnly Property FERespuestaDetalleTipo_doc() As TipoDocumento
        Get
            Return aFERespuestaDetalle(indice).tipo_doc

        End Get

    End Property

    Public ReadOnly Property FERespuestaId() As String
        Get
            ' The id and CUIT are returned through ToString, so they come back as plain digits.
            Return uFERespuestaId.ToString
        End Get

    End Property


    Public ReadOnly Property FERespuestaCuit() As String
        Get
            Return uFERespuestaCuit.ToString
        End Get

    End Property

    Public ReadOnly Property FERespuestaFecha_cae() As String
        Get
            Return strFERespuestaFecha_cae
        End Get

    End Property

    Public ReadOnly Property FERespuestaCantidadReg() As Integer
        Get
            Return iFERespuestaCantidadReg
        End Get

    End Property

    Public ReadOnly Property FERespuestaResultado() As String
        Get
            Return strFERespuestaResultado
        End Get

    End Property

    Public ReadOnly Property FERespuestaMotivo() As String
        Get
            Return strFERespuestaMotivo
        End Get

    End Property

    Public ReadOnly Property FERespuestaReproceso() As String
        Get
            Return strFERespuestaReproceso
        End Get

    End Property

    Public ReadOnly Property FERespuestaPresta_serv() As Integer
        Get
            Return iFERespuestaPresta_serv
        End Get

    End Property
#End Region
    'comprobante
    Public Property FEDetalleNro_doc() As String

        Get
            Return aFEDetalle(indice).nro_doc.ToString
        End Get
        Set(ByVal value As String)
            ' An empty string stores 0, and any other text must parse with CLng.
            If value = "" Then value = "0"
            aFEDetalle(indice).nro_doc = CLng(value)

        End Set
    End Property

    Public Property FEDetalleTipo_doc() As TipoDocumento
        Get
            Return aFEDetalle(indice).tipo_doc

        End Get
        Set(ByVal value As TipoDocumento)

            aFEDetalle(indice).tipo_doc = value
        End Set
    End Property

    Public Property FEDetalleTipo_cbte() As TipoComprobante
        Get
            Return aFEDetalle(indice).tipo_cbte

        End Get
        Set(ByVal value As TipoComprobante)

            aFEDetalle(indice).tipo_cbte = value
        End Set
    End Property

    Public Property FEDetallePunto_vta() As Integer
        Get
            Return aFEDetalle(indice).punto_vta

        End Get
        Set(ByVal value As Integer)

            aFEDetalle(indice).punto_vta = value
        End Set
    End Property
    Public Property FEDetalleCbt_desde() As Integer
        Get
            ' cbt_desde is narrowed with CInt, so a value above the Integer range stored through
            ' FEDetalleCbt_desdeS makes this getter throw OverflowException.
            Return CInt(aFEDetalle(indice).cbt_desde)

        End Get
        Set(ByVal value As Integer)

            aFEDetalle(indice).cbt_desde = value
        End Set
    End Property
    Public Property FEDetalleCbt_desdeS() As String
        Get
            Return aFEDetalle(indice).cbt_desde.ToString

        End Get
        Set(ByVal value As String)

            ' This setter has no empty-string check, unlike the other numeric text setters here.
            ' An empty or non-numeric value makes CLng throw InvalidCastException.
            aFEDetalle(indice).cbt_desde = CLng(value)
        End Set
    End Property
#End Region

End Class
