' Exposes the entries of many arrays held on Factura as flat read-only properties, one field per
' property. Most getters read the element at the shared cursor IndiceItem from one array. They
' bound the index by that array's ItemCantidad count and return 0 or an empty string when the
' cursor falls outside 0..count-1. Because a single cursor serves every list, reading rows from
' two lists means repositioning IndiceItem between reads, and an index valid for one list can be
' out of range for another. The error, event and observation getters ending in 1 or 2 ignore the
' cursor and read the first or second element directly. The CTG properties near the end either
' store an hour count in giCTGCantHoras or pass a field name to the NoEspecificar helpers.
#If NoAfip = "" Then


Imports System.Xml.XPath
Partial Public Class Factura

#Region "Helper Properties"

    ''' <summary>
    ''' Returns the id of the af1TiposCbte entry at IndiceItem. The guard uses
    ''' f1TiposCbteItemCantidad, so it bounds by this list's own count and not the array's capacity.
    ''' </summary>
    Public ReadOnly Property f1TiposCbte_Id() As Integer
        Get
            ' Each getter that reads at IndiceItem repeats this test. With f1TiposCbteItemCantidad
            ' = 3, indexes 0, 1 and 2 pass while -1 and 3 fall to the default. With a count of 0
            ' the upper bound becomes -1, so every index is rejected and the array is never
            ' touched.
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposCbteItemCantidad - 1) Then
                ' VB's And does not short-circuit, so both comparisons are always evaluated.
                ' Neither has side effects, and the array is indexed only inside the Then branch,
                ' after both have passed.
                Return Me.af1TiposCbte(Me.IndiceItem).id
            Else
                ' A default of 0 looks the same as a real entry whose id is 0. A caller that must
                ' tell them apart has to compare IndiceItem with f1TiposCbteItemCantidad itself.
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the id of the af1TiposActividad entry at IndiceItem, bounded by
    ''' f1TiposActividadItemCantidad.
    ''' </summary>
    Public ReadOnly Property f1TiposActividadid() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposActividadItemCantidad - 1) Then
                Return Me.af1TiposActividad(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same entry and bound as f1TiposActividadid, but the id is converted with ToString before it
    ''' is returned, for callers that want text.
    ''' </summary>
    Public ReadOnly Property f1TiposActividadidS() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposActividadItemCantidad - 1) Then
                Return Me.af1TiposActividad(Me.IndiceItem).id.ToString
            Else
                Return 0
            End If
        End Get
    End Property


    ''' <summary>
    ''' Reads orden from the same af1TiposActividad row. The id, orden and desc getters describe one
    ''' row only if IndiceItem is left unchanged between the reads.
    ''' </summary>
    Public ReadOnly Property f1TiposActividadOrden() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposActividadItemCantidad - 1) Then
                Return Me.af1TiposActividad(Me.IndiceItem).orden
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property f1TiposActividadDesc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposActividadItemCantidad - 1) Then
                Return Me.af1TiposActividad(Me.IndiceItem).desc
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property f1CondicionIvaid() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposActividadItemCantidad - 1) Then
                Return Me.af1TiposActividad(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property f1CondicionDesc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposActividadItemCantidad - 1) Then
                Return Me.af1TiposActividad(Me.IndiceItem).desc
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property f1CondicionClase() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposActividadItemCantidad - 1) Then
                Return Me.af1TiposActividad(Me.IndiceItem).clase
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' String getters in this group fall back to an empty string instead of 0. With IndiceItem past
    ''' the end, f1TiposCbte_Desc gives "" while f1TiposCbte_Id gives 0.
    ''' </summary>
    Public ReadOnly Property f1TiposCbte_Desc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposCbteItemCantidad - 1) Then
                Return Me.af1TiposCbte(Me.IndiceItem).desc
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The start of the validity range is handed back unparsed through a String property; checking
    ''' or converting its format is left to the caller.
    ''' </summary>
    Public ReadOnly Property f1TiposCbte_fchDesde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposCbteItemCantidad - 1) Then
                Return Me.af1TiposCbte(Me.IndiceItem).fchDesde
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Pairs with f1TiposCbte_fchDesde. Both are read from the same row, so they match only if
    ''' IndiceItem is not moved between the two reads.
    ''' </summary>
    Public ReadOnly Property f1TiposCbte_fchHasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposCbteItemCantidad - 1) Then
                Return Me.af1TiposCbte(Me.IndiceItem).fchHasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The four f1TiposTributo getters share f1TiposTributoItemCantidad as their bound, so they all
    ''' return defaults together when that list is empty or the cursor is past it.
    ''' </summary>
    Public ReadOnly Property f1TiposTributo_Id() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposTributoItemCantidad - 1) Then
                Return Me.af1TiposTributo(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' The fallback is "" and not 0, in line with the other string getters.
    ''' </summary>
    Public ReadOnly Property f1TiposTributo_Desc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposTributoItemCantidad - 1) Then
                Return Me.af1TiposTributo(Me.IndiceItem).desc
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposTributo_fchDesde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposTributoItemCantidad - 1) Then
                Return Me.af1TiposTributo(Me.IndiceItem).fchDesde
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposTributo_fchHasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposTributoItemCantidad - 1) Then
                Return Me.af1TiposTributo(Me.IndiceItem).fchHasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The f1TiposOpcional getters follow the same pattern as the other reference lists: id
    ''' defaults to 0, and the description and dates default to "".
    ''' </summary>
    Public ReadOnly Property f1TiposOpcional_Id() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposOpcionalItemCantidad - 1) Then
                Return Me.af1TiposOpcional(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposOpcional_Desc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposOpcionalItemCantidad - 1) Then
                Return Me.af1TiposOpcional(Me.IndiceItem).desc
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The validity dates come back as stored text, with no parsing or comparison against today.
    ''' </summary>
    Public ReadOnly Property f1TiposOpcional_fchDesde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposOpcionalItemCantidad - 1) Then
                Return Me.af1TiposOpcional(Me.IndiceItem).fchDesde
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposOpcional_fchHasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposOpcionalItemCantidad - 1) Then
                Return Me.af1TiposOpcional(Me.IndiceItem).fchHasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other Id getters, this id is returned as a String, so its out-of-range default is
    ''' "" rather than 0.
    ''' </summary>
    Public ReadOnly Property f1TiposMoneda_Id() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposMonedaItemCantidad - 1) Then
                Return Me.af1TiposMoneda(Me.IndiceItem).id
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposMoneda_Desc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposMonedaItemCantidad - 1) Then
                Return Me.af1TiposMoneda(Me.IndiceItem).desc
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The date fields of the af1TiposMoneda row at IndiceItem are bounded by
    ''' f1TiposMonedaItemCantidad, the same as the Id and Desc getters of that list.
    ''' </summary>
    Public ReadOnly Property f1TiposMoneda_fchDesde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposMonedaItemCantidad - 1) Then
                Return Me.af1TiposMoneda(Me.IndiceItem).fchDesde
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposMoneda_fchHasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposMonedaItemCantidad - 1) Then
                Return Me.af1TiposMoneda(Me.IndiceItem).fchHasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The f1TiposIva getters read af1TiposIva at IndiceItem, bounded by f1TiposIvaItemCantidad.
    ''' With a count of 2, IndiceItem = 2 already returns 0 and "".
    ''' </summary>
    Public ReadOnly Property f1TiposIva_Id() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposIvaItemCantidad - 1) Then
                Return Me.af1TiposIva(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposIva_Desc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposIvaItemCantidad - 1) Then
                Return Me.af1TiposIva(Me.IndiceItem).desc
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposIva_fchDesde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposIvaItemCantidad - 1) Then
                Return Me.af1TiposIva(Me.IndiceItem).fchDesde
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposIva_fchHasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposIvaItemCantidad - 1) Then
                Return Me.af1TiposIva(Me.IndiceItem).fchHasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The af1TiposDoc getters use the same cursor, so walking document types with IndiceItem also
    ''' changes what every other list getter returns.
    ''' </summary>
    Public ReadOnly Property f1TiposDoc_Id() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposDocItemCantidad - 1) Then
                Return Me.af1TiposDoc(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property f1TiposDoc_Desc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposDocItemCantidad - 1) Then
                Return Me.af1TiposDoc(Me.IndiceItem).desc
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The date range of the document type row is returned as text and defaults to "" outside
    ''' 0..f1TiposDocItemCantidad-1.
    ''' </summary>
    Public ReadOnly Property f1TiposDoc_fchDesde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposDocItemCantidad - 1) Then
                Return Me.af1TiposDoc(Me.IndiceItem).fchDesde
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposDoc_fchHasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposDocItemCantidad - 1) Then
                Return Me.af1TiposDoc(Me.IndiceItem).fchHasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' af1PtosVenta rows expose nro, an emission type, a blocked field and a removal date instead
    ''' of id, desc and a date range. nro defaults to 0 when IndiceItem is outside the list.
    ''' </summary>
    Public ReadOnly Property f1PtosVenta_nro() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1PtosVentaItemCantidad - 1) Then
                Return Me.af1PtosVenta(Me.IndiceItem).nro
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property f1PtosVenta_EmisisionTipo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1PtosVentaItemCantidad - 1) Then
                Return Me.af1PtosVenta(Me.IndiceItem).EmisionTipo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Whatever the stored field holds is passed back through a String property. The out-of-range
    ''' default is "".
    ''' </summary>
    Public ReadOnly Property f1PtosVenta_Bloqueado() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1PtosVentaItemCantidad - 1) Then
                Return Me.af1PtosVenta(Me.IndiceItem).Bloqueado
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' fchBaja is returned as text. An out-of-range read gives "", which looks the same as a row
    ''' whose fchBaja is itself empty.
    ''' </summary>
    Public ReadOnly Property f1PtosVenta_fchBaja() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1PtosVentaItemCantidad - 1) Then
                Return Me.af1PtosVenta(Me.IndiceItem).fchBaja
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The af1TiposConcepto getters follow the reference-list pattern: id as Integer with default
    ''' 0, and desc and dates as String with default "".
    ''' </summary>
    Public ReadOnly Property f1TiposConcepto_Id() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposConceptoItemCantidad - 1) Then
                Return Me.af1TiposConcepto(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property f1TiposConcepto_Desc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposConceptoItemCantidad - 1) Then
                Return Me.af1TiposConcepto(Me.IndiceItem).desc
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposConcepto_fchDesde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposConceptoItemCantidad - 1) Then
                Return Me.af1TiposConcepto(Me.IndiceItem).fchDesde
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property f1TiposConcepto_fchHasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1TiposConceptoItemCantidad - 1) Then
                Return Me.af1TiposConcepto(Me.IndiceItem).fchHasta
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Errors are read with the same IndiceItem as the reference tables. Positioning the cursor to
    ''' walk af1Error moves it for every other list too, so read what is needed before moving it.
    ''' </summary>
    Public ReadOnly Property f1ErrorCode() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1ErrorItemCantidad - 1) Then
                Return Me.af1Error(Me.IndiceItem).code
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' afxError is a list separate from af1Error, with its own count fxErrorItemCantidad. The same
    ''' IndiceItem can be valid for one and out of range for the other.
    ''' </summary>
    Public ReadOnly Property fxErrorCode() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.fxErrorItemCantidad - 1) Then
                Return Me.afxError(Me.IndiceItem).code
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reads codigo from the afxObervacion entry at IndiceItem, bounded by
    ''' fxObervacionItemCantidad. It returns 0 when there are no observations.
    ''' </summary>
    Public ReadOnly Property fxObervacionCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.fxObervacionItemCantidad - 1) Then
                Return Me.afxObervacion(Me.IndiceItem).codigo
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' The message pairs with f1ErrorCode for the same IndiceItem. With two errors, the cursor
    ''' values 0 and 1 give both code/message pairs and 2 gives 0 and "".
    ''' </summary>
    Public ReadOnly Property f1ErrorMsg() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1ErrorItemCantidad - 1) Then
                Return Me.af1Error(Me.IndiceItem).msg
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property fxErrorMsg() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.fxErrorItemCantidad - 1) Then
                Return Me.afxError(Me.IndiceItem).msg
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The description of the observation at IndiceItem. It defaults to "" on an empty list, so
    ''' checking fxObervacionItemCantidad first tells an empty list from an empty description.
    ''' </summary>
    Public ReadOnly Property fxObervacionDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.fxObervacionItemCantidad - 1) Then
                Return Me.afxObervacion(Me.IndiceItem).descripcion
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Events come from af1Event with their own count f1EventItemCantidad, read through the shared
    ''' cursor.
    ''' </summary>
    Public ReadOnly Property f1EventCode() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1EventItemCantidad - 1) Then
                Return Me.af1Event(Me.IndiceItem).code
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' afxEvent is read separately from af1Event. Each has its own count, so the two event lists
    ''' can differ in length under the same cursor.
    ''' </summary>
    Public ReadOnly Property fxEventCode() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.fxEventItemCantidad - 1) Then
                Return Me.afxEvent(Me.IndiceItem).code
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property f1EventMsg() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.f1EventItemCantidad - 1) Then
                Return Me.af1Event(Me.IndiceItem).msg
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property fxEventMsg() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.fxEventItemCantidad - 1) Then
                Return Me.afxEvent(Me.IndiceItem).msg
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Ignores IndiceItem and always reads element 0. The test (count - 1) &gt;= 0 is the same as
    ''' count &gt;= 1: with one error it returns that message, and with none it returns "".
    ''' </summary>
    Public ReadOnly Property f1ErrorMsg1() As String
        Get
            If (Me.f1ErrorItemCantidad - 1) >= 0 Then
                Return Me.af1Error(0).msg
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the first observation regardless of IndiceItem. It gives "" when
    ''' fxObervacionItemCantidad is 0, so it reads safely after a response with no observations.
    ''' </summary>
    Public ReadOnly Property fxObervacionDescripcion1() As String
        Get
            If (Me.fxObervacionItemCantidad - 1) >= 0 Then
                Return Me.afxObervacion(0).descripcion
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returning Nothing from an Integer property yields 0 in VB. The empty-list result therefore
    ''' equals the 0 returned by the other code getters.
    ''' </summary>
    Public ReadOnly Property fxObervacionCodigo1() As Integer
        Get
            If (Me.fxObervacionItemCantidad - 1) >= 0 Then
                Return Me.afxObervacion(0).codigo
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reads the first afxError message directly. The cursor is not consulted, so this value is
    ''' unaffected by where IndiceItem points.
    ''' </summary>
    Public ReadOnly Property fxErrorMsg1() As String
        Get
            If (Me.fxErrorItemCantidad - 1) >= 0 Then
                Return Me.afxError(0).msg
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' (count - 1) &gt;= 1 means count &gt;= 2. Element 1 is the second error, so with a single
    ''' error this returns "" even though f1ErrorMsg1 has a value.
    ''' </summary>
    Public ReadOnly Property f1ErrorMsg2() As String
        Get
            If (Me.f1ErrorItemCantidad - 1) >= 1 Then
                Return Me.af1Error(1).msg
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The second afxError message needs fxErrorItemCantidad of at least 2. With 3 errors it still
    ''' returns only element 1; later ones need the cursor-based fxErrorMsg.
    ''' </summary>
    Public ReadOnly Property fxErrorMsg2() As String
        Get
            If (Me.fxErrorItemCantidad - 1) >= 1 Then
                Return Me.afxError(1).msg
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Code of the first af1Error entry. It pairs with f1ErrorMsg1 under the same count &gt;= 1
    ''' test, so both return a value or both return a default.
    ''' </summary>
    Public ReadOnly Property f1ErrorCode1() As Integer
        Get
            If (Me.f1ErrorItemCantidad - 1) >= 0 Then
                Return Me.af1Error(0).code
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property fxErrorCode1() As Integer
        Get
            If (Me.fxErrorItemCantidad - 1) >= 0 Then
                Return Me.afxError(0).code
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Code of the second af1Error entry, only when f1ErrorItemCantidad is at least 2. Otherwise it
    ''' returns 0, just like an entry whose code is 0.
    ''' </summary>
    Public ReadOnly Property f1ErrorCode2() As Integer
        Get
            If (Me.f1ErrorItemCantidad - 1) >= 1 Then
                Return Me.af1Error(1).code
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Code of the second afxError entry under the same count &gt;= 2 rule as fxErrorMsg2.
    ''' </summary>
    Public ReadOnly Property fxErrorCode2() As Integer
        Get
            If (Me.fxErrorItemCantidad - 1) >= 1 Then
                Return Me.afxError(1).code
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' First af1Event message, read without the cursor. It returns "" when f1EventItemCantidad is
    ''' 0.
    ''' </summary>
    Public ReadOnly Property f1EventMsg1() As String
        Get
            If (Me.f1EventItemCantidad - 1) >= 0 Then
                Return Me.af1Event(0).msg
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property fxEventMsg1() As String
        Get
            If (Me.fxEventItemCantidad - 1) >= 0 Then
                Return Me.afxEvent(0).msg
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Second af1Event message. It is available only when at least two events were stored, because
    ''' (count - 1) &gt;= 1 fails for a count of 1.
    ''' </summary>
    Public ReadOnly Property f1EventMsg2() As String
        Get
            If (Me.f1EventItemCantidad - 1) >= 1 Then
                Return Me.af1Event(1).msg
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property fxEventMsg2() As String
        Get
            If (Me.fxEventItemCantidad - 1) >= 1 Then
                Return Me.afxEvent(1).msg
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The first and second event code getters mirror the message getters. Code1 needs count &gt;=
    ''' 1 and Code2 needs count &gt;= 2, and each returns 0 otherwise.
    ''' </summary>
    Public ReadOnly Property f1EventCode1() As Integer
        Get
            If (Me.f1EventItemCantidad - 1) >= 0 Then
                Return Me.af1Event(0).code
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property fxEventCode1() As Integer
        Get
            If (Me.fxEventItemCantidad - 1) >= 0 Then
                Return Me.afxEvent(0).code
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property f1EventCode2() As Integer
        Get
            If (Me.f1EventItemCantidad - 1) >= 1 Then
                Return Me.af1Event(1).code
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Second afxEvent code, bounded by fxEventItemCantidad &gt;= 2. With one event, fxEventCode1
    ''' has a value while this returns 0.
    ''' </summary>
    Public ReadOnly Property fxEventCode2() As Integer
        Get
            If (Me.fxEventItemCantidad - 1) >= 1 Then
                Return Me.afxEvent(1).code
            Else
                Return 0
            End If
        End Get
    End Property


    ''' <summary>
    ''' The sTipo_cbte getters read aBTipo_cpte, bounded by bTipo_CbteItemCantidad, while the
    ''' sTipo_cpte getters below read aSTipo_cpte with their own count. Their similar names cover
    ''' two separate arrays.
    ''' </summary>
    Public ReadOnly Property sTipo_cbteId() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return Me.aBTipo_cpte(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' The ds text of the aBTipo_cpte row at IndiceItem. It defaults to "" outside
    ''' 0..bTipo_CbteItemCantidad-1.
    ''' </summary>
    Public ReadOnly Property sTipo_cbteDS() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return Me.aBTipo_cpte(Me.IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Vig_Desde and Vig_hasta are returned as stored text. Their range check uses
    ''' bTipo_CbteItemCantidad, the same as the id and ds getters.
    ''' </summary>
    Public ReadOnly Property sTipo_cbteVig_desde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return Me.aBTipo_cpte(Me.IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sTipo_cbteVig_hasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return Me.aBTipo_cpte(Me.IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property



    ''' <summary>
    ''' Reads aSTipo_cpte bounded by sTipo_CbteItemCantidad. A cursor valid for the sTipo_cbte
    ''' getters can be out of range here if the two arrays differ in length.
    ''' </summary>
    Public ReadOnly Property sTipo_cpteId() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= sTipo_CbteItemCantidad - 1) Then
                Return Me.aSTipo_cpte(Me.IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property sTipo_cpteDS() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= sTipo_CbteItemCantidad - 1) Then
                Return Me.aSTipo_cpte(Me.IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Validity dates of the aSTipo_cpte row come back unparsed and default to "".
    ''' </summary>
    Public ReadOnly Property sTipo_cpteVig_desde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= sTipo_CbteItemCantidad - 1) Then
                Return Me.aSTipo_cpte(Me.IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sTipo_cpteVig_hasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= sTipo_CbteItemCantidad - 1) Then
                Return Me.aSTipo_cpte(Me.IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property


#End Region


#Region "Helper Properties Structure"


    ''' <summary>
    ''' The bProducto getters expose the NCM fields of aBProducto at IndiceItem, bounded by
    ''' bProductoItemCantidad. All five default to "".
    ''' </summary>
    Public ReadOnly Property bProductoNCM_codigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.bProductoItemCantidad - 1) Then
                Return Me.aBProducto(Me.IndiceItem).NCM_codigo
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bProductoNCM_ds() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.bProductoItemCantidad - 1) Then
                Return Me.aBProducto(Me.IndiceItem).NCM_ds
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property bProductoNCM_nota() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.bProductoItemCantidad - 1) Then
                Return Me.aBProducto(Me.IndiceItem).NCM_nota
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The NCM validity dates are returned as stored text, with no date parsing or comparison.
    ''' </summary>
    Public ReadOnly Property bProductoNCM_Vig_desde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.bProductoItemCantidad - 1) Then
                Return Me.aBProducto(Me.IndiceItem).NCM_Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bProductoNCM_Vig_Hasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.bProductoItemCantidad - 1) Then
                Return Me.aBProducto(Me.IndiceItem).NCM_Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property


    ''' <summary>
    ''' Reads codigoEspecie of the agEspecie entry at IndiceItem. It returns 0 when
    ''' gEspecieItemCantidad is 0 or the cursor is past the end.
    ''' </summary>
    Public ReadOnly Property gEspecieCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gEspecieItemCantidad - 1) Then
                Return Me.agEspecie(Me.IndiceItem).codigoEspecie
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property gEspecieDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gEspecieItemCantidad - 1) Then
                Return Me.agEspecie(Me.IndiceItem).descripcionEspecie
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the same agEspecie entry with the same bound as gEspecieCodigo, so both names return
    ''' the same value for any IndiceItem.
    ''' </summary>
    Public ReadOnly Property g1EspecieCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gEspecieItemCantidad - 1) Then
                Return Me.agEspecie(Me.IndiceItem).codigoEspecie
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property g1EspecieDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gEspecieItemCantidad - 1) Then
                Return Me.agEspecie(Me.IndiceItem).descripcionEspecie
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Province codes come from agProvincia, bounded by gProvinciaItemCantidad. The cursor is the
    ''' same one used for species and localities, so walk one list at a time.
    ''' </summary>
    Public ReadOnly Property gProvinciaCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gProvinciaItemCantidad - 1) Then
                Return Me.agProvincia(Me.IndiceItem).codigoProvincia
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property gProvinciaDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gProvinciaItemCantidad - 1) Then
                Return Me.agProvincia(Me.IndiceItem).descripcionProvincia
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The g1 province getters duplicate the g prefixed ones over the same array and count.
    ''' </summary>
    Public ReadOnly Property g1ProvinciaCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gProvinciaItemCantidad - 1) Then
                Return Me.agProvincia(Me.IndiceItem).codigoProvincia
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property g1ProvinciaDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gProvinciaItemCantidad - 1) Then
                Return Me.agProvincia(Me.IndiceItem).descripcionProvincia
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Locality getters read agLocalidad, bounded by gLocalidadItemCantidad, separately from
    ''' agLocalidadTodas below.
    ''' </summary>
    Public ReadOnly Property gLocalidadCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadItemCantidad - 1) Then
                Return Me.agLocalidad(Me.IndiceItem).codigoLocalidad
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property gLocalidadDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadItemCantidad - 1) Then
                Return Me.agLocalidad(Me.IndiceItem).descripcionLocalidad
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the same agLocalidad fields as gLocalidadCodigo and gLocalidadDescripcion for a
    ''' given IndiceItem.
    ''' </summary>
    Public ReadOnly Property g1LocalidadCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadItemCantidad - 1) Then
                Return Me.agLocalidad(Me.IndiceItem).codigoLocalidad
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property g1LocalidadDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadItemCantidad - 1) Then
                Return Me.agLocalidad(Me.IndiceItem).descripcionLocalidad
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' agLocalidadTodas rows carry both locality and province fields. One IndiceItem therefore
    ''' yields a locality together with the province code and description from the same row.
    ''' </summary>
    Public ReadOnly Property gLocalidadTodasCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadTodasItemCantidad - 1) Then
                Return Me.agLocalidadTodas(Me.IndiceItem).codigoLocalidad
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property gLocalidadTodasDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadTodasItemCantidad - 1) Then
                Return Me.agLocalidadTodas(Me.IndiceItem).descripcionLocalidad
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The province code comes from the agLocalidadTodas row, not from agProvincia. It is bounded
    ''' by gLocalidadTodasItemCantidad, not by gProvinciaItemCantidad.
    ''' </summary>
    Public ReadOnly Property gLocalidadTodasCodigoProvincia() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadTodasItemCantidad - 1) Then
                Return Me.agLocalidadTodas(Me.IndiceItem).codigoProvincia
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property gLocalidadTodasDescripcionProvincia() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadTodasItemCantidad - 1) Then
                Return Me.agLocalidadTodas(Me.IndiceItem).descripcionProvincia
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The four g1LocalidadTodas getters mirror the gLocalidadTodas ones over the same array and
    ''' bound.
    ''' </summary>
    Public ReadOnly Property g1LocalidadTodasCodigo() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadTodasItemCantidad - 1) Then
                Return Me.agLocalidadTodas(Me.IndiceItem).codigoLocalidad
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property g1LocalidadTodasDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadTodasItemCantidad - 1) Then
                Return Me.agLocalidadTodas(Me.IndiceItem).descripcionLocalidad
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property g1LocalidadTodasCodigoProvincia() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadTodasItemCantidad - 1) Then
                Return Me.agLocalidadTodas(Me.IndiceItem).codigoProvincia
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property g1LocalidadTodasDescripcionProvincia() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gLocalidadTodasItemCantidad - 1) Then
                Return Me.agLocalidadTodas(Me.IndiceItem).descripcionProvincia
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The cosecha code is returned as a String and defaults to "" rather than 0, unlike the
    ''' species and province codes.
    ''' </summary>
    Public ReadOnly Property gCosechaCodigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gCosechaItemCantidad - 1) Then
                Return Me.agCosecha(Me.IndiceItem).codigoCosecha
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Bounded by g1EstablecimientoItemCantidad and reads agEstablecimiento. codigo is converted
    ''' with ToString before return, and an out-of-range cursor gives "".
    ''' </summary>
    Public ReadOnly Property g1EstablecimientoCodigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.g1EstablecimientoItemCantidad - 1) Then
                Return Me.agEstablecimiento(Me.IndiceItem).codigo.ToString
            Else
                Return ""
            End If
        End Get
    End Property


    Public ReadOnly Property gCosechaDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gCosechaItemCantidad - 1) Then
                Return Me.agCosecha(Me.IndiceItem).descripcionCosecha
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same agCosecha entry and bound as gCosechaCodigo, so both return identical results.
    ''' </summary>
    Public ReadOnly Property g1CosechaCodigo() As String

        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gCosechaItemCantidad - 1) Then
                Return Me.agCosecha(Me.IndiceItem).codigoCosecha
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property g1CosechaDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.gCosechaItemCantidad - 1) Then
                Return Me.agCosecha(Me.IndiceItem).descripcionCosecha
            Else
                Return ""
            End If
        End Get
    End Property

    'Cantidad de Horas Tara
    Public Property gCTGCantHoras() As Integer
        Get
            ' gCTGCantHoras and g1CTGCantHoras share the backing field giCTGCantHoras. After
            ' setting g1CTGCantHoras = 8, gCTGCantHoras returns 8 too.
            Return Me.giCTGCantHoras
        End Get
        Set(ByVal value As Integer)
            ' The setter performs no range check, so 0, negative values and anything else are
            ' stored exactly as given.
            Me.giCTGCantHoras = value
        End Set
    End Property
    ''' <summary>
    ''' This is a second name over giCTGCantHoras. Writes through either property overwrite the
    ''' single stored value.
    ''' </summary>
    Public Property g1CTGCantHoras() As Integer
        Get
            Return Me.giCTGCantHoras
        End Get
        Set(ByVal value As Integer)
            Me.giCTGCantHoras = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns whatever g1NoEspecificar gives for "CTGCantHoras" with argument 2. The
    ''' setter passes argument 0 to g1NoEspecificar when value is True, and hands the same name to
    ''' fxNoEspecificar with 1 when it is False.
    ''' </summary>
    Public Property g1CTGCantHorasNO() As Boolean
        Get
            Return Me.g1NoEspecificar("CTGCantHoras", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                Me.g1NoEspecificar("CTGCantHoras", 0)
            Else
                Me.fxNoEspecificar("CTGCantHoras", 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same getter and setter shape as g1CTGCantHorasNO but keyed by "CTGEstablecimiento", so each
    ''' field name has its own flag inside the helpers.
    ''' </summary>
    Public Property g1CTGEstablecimientoNO() As Boolean
        Get
            Return Me.g1NoEspecificar("CTGEstablecimiento", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                Me.g1NoEspecificar("CTGEstablecimiento", 0)
            Else
                Me.fxNoEspecificar("CTGEstablecimiento", 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Keyed by "CTGPesoNeto". The string must match the name the helpers expect, because the flag
    ''' is looked up by that name.
    ''' </summary>
    Public Property g1CTGPesoNetoNO() As Boolean
        Get
            Return Me.g1NoEspecificar("CTGPesoNeto", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                Me.g1NoEspecificar("CTGPesoNeto", 0)
            Else
                Me.fxNoEspecificar("CTGPesoNeto", 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The lpgLista getters read alpgLista at IndiceItem, bounded by lpgListaItemCantidad. codigo,
    ''' descripcion and otros default to "", and valor defaults to 0.
    ''' </summary>
    Public ReadOnly Property lpgListaCodigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.lpgListaItemCantidad - 1) Then
                Return Me.alpgLista(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The ccLista getters read accLista with their own count ccListaItemCantidad. The id is
    ''' returned as a String with a default of "".
    ''' </summary>
    Public ReadOnly Property ccListaId() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.ccListaItemCantidad - 1) Then
                Return Me.accLista(Me.IndiceItem).id
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property lpgListaValor() As Double
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.lpgListaItemCantidad - 1) Then
                Return Convert.ToDouble(Me.alpgLista(Me.IndiceItem).valor)
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property lpgListaDescripcion() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.lpgListaItemCantidad - 1) Then
                Return Me.alpgLista(Me.IndiceItem).descripcion
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property ccListaDesc() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.ccListaItemCantidad - 1) Then
                Return Me.accLista(Me.IndiceItem).desc
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' cod, desc and the fchDesde and fchHasta range of the accLista row at IndiceItem are each
    ''' returned as String and default to "".
    ''' </summary>
    Public ReadOnly Property ccListaCod() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.ccListaItemCantidad - 1) Then
                Return Me.accLista(Me.IndiceItem).cod
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property ccListafchDesde() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.ccListaItemCantidad - 1) Then
                Return Me.accLista(Me.IndiceItem).fchDesde
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property ccListafchHasta() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.ccListaItemCantidad - 1) Then
                Return Me.accLista(Me.IndiceItem).fchHasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' otros of the alpgLista row at IndiceItem, returned as text.
    ''' </summary>
    Public ReadOnly Property lpgListaOtros() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.lpgListaItemCantidad - 1) Then
                Return Me.alpgLista(Me.IndiceItem).otros
            Else
                Return ""
            End If
        End Get
    End Property


    ''' <summary>
    ''' Each service's error list (alpgErrores, alumErrores, acpeErrores, alspErrores, atErrores)
    ''' has its own count. A cursor valid for one can return "" for another.
    ''' </summary>
    Public ReadOnly Property lpgErrorCodigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.lpgErrorItemCantidad - 1) Then
                Return Me.alpgErrores(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads codigo of the alumErrores entry at IndiceItem, bounded by lumErrorItemCantidad.
    ''' </summary>
    Public ReadOnly Property lumErrorCodigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.lumErrorItemCantidad - 1) Then
                Return Me.alumErrores(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads codigo of the acpeErrores entry at IndiceItem, bounded by cpeErrorItemCantidad.
    ''' </summary>
    Public ReadOnly Property cpeErrorCodigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.cpeErrorItemCantidad - 1) Then
                Return Me.acpeErrores(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property lspErrorCodigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.lspErrorItemCantidad - 1) Then
                Return Me.alspErrores(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Bounded by TErrorItemCantidad over atErrores. It gives "" for an empty list.
    ''' </summary>
    Public ReadOnly Property tErrorCodigo() As String
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.TErrorItemCantidad - 1) Then
                Return Me.atErrores(Me.IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reads code, not codigo, from accErrores, returned as an Integer with a default of 0.
    ''' </summary>
    Public ReadOnly Property ccErrorCode() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.ccErrorItemCantidad - 1) Then
                Return Me.accErrores(Me.IndiceItem).code
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reads the same alspErrores codigo as lspErrorCodigo but through an Integer property, so the
    ''' value passes through VB's implicit conversion. A text code that does not convert makes this
    ''' getter throw rather than return the 0 default.
    ''' </summary>
    Public ReadOnly Property lspErrorCode() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.lspErrorItemCantidad - 1) Then
                Return Me.alspErrores(Me.IndiceItem).codigo
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Integer counterpart of tErrorCodigo over the same atErrores entry. An out-of-range cursor
    ''' gives 0 here and "" there.
    ''' </summary>
    Public ReadOnly Property tErrorCode() As Integer
        Get
            If (Me.IndiceItem >= 0 And Me.IndiceItem <= Me.TErrorItemCantidad - 1) Then
                Return Me.atErrores(Me.IndiceItem).codigo
            Else
                Return 0
            End If
        End Get
    End Property


#End Region


End Class
#End If
