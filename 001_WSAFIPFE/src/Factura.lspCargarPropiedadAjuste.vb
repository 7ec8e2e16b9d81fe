' Fills one field per call of an adjustment request that the class keeps in one of two fields,
' chosen by Me.Modo: xlspAjustarLiquidacion (lspAFIPTest types) in test mode and
' xlspAjustarRealLiquidacion (lspAFIP types) otherwise. The caller names the target with a
' dot-separated path of up to four segments and passes the value as text. The path is uppercased
' and split, then routed through nested Select Case blocks that create missing parent objects on
' the way; reflection then finds the leaf property case-insensitively and converts the text to
' that property's type. The gasto, tributo, itemDetalleAjusteLiquidacion and ajusteCompraAsociada
' arrays are sized by a separate ITEMCANTIDAD call, and later calls address their elements through
' nIndice and nSubIndice, so counts must be sent before fields. LIMPIAR resets both request
' objects and the last-error fields, and any exception becomes error 199 with a False return.
Option Strict Off
Option Explicit On
Imports System
Imports System.Drawing.Image
Imports WSAFIPFE.lspAFIP
Imports WSAFIPFE.lspAFIPTest
Imports WSAFIPFE.dummyReglas
Imports WSAFIPFE.clsBDTrazabilidad
Imports WSAFIPFE.dummyRegistrosTipo
Imports WSAFIPFE.dummyValoresPrueba
Imports WSAFIPFE.dummyValoresProduccion
Imports WSAFIPFE.clsOrm
Imports System.Security.Cryptography.X509Certificates
Imports WSAFIPFE.clsReglasFactura
Imports WSAFIPFE.clsEnvioMail
Imports WSAFIPFE.lspAFIPFEXRegims
Imports WSAFIPFE.lspAFIPFEDatos
Imports WSAFIPFE.lspAFIPFEDatosProduction
Imports WSAFIPFE.clsAuxiliar
Imports QRCoder
Imports WSAFIPFE.Exceptions

Partial Public Class Factura

    ''' <summary>
    ''' Returns True when the assignment finished without an exception and False when a Catch ran.
    ''' cTexto is the dotted path and cValor the value as text. nIndice selects the element of
    ''' gasto, tributo or itemDetalleAjusteLiquidacion, and nSubIndice selects the entry of
    ''' ajusteCompraAsociada inside that item. A null cTexto fails on ToUpper before any Try block
    ''' is entered, so that case reaches the caller as an exception rather than as error 199.
    ''' </summary>
    Public Function lspCargarPropiedadAjuste(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean

        'Paso la primer palabra, la que tiene propieda y objeto
        Dim cMiObjeto As String = ""
        ' Second path segment. Under ajustefinanciero, emisor and itemDetalleAjusteLiquidacion it
        ' picks either a nested object or array (gasto, tributo, comprobanteAAjustar,
        ' ajustemonetario and the like) or a scalar field of the parent. It stays empty when the
        ' path has no dot.
        Dim cMiPropiedad As String = ""
        ' Third segment. It names either the leaf property inside a nested object or array
        ' element, or the ITEMCANTIDAD sizing command. Under emisor.comprobanteAAjustar and the
        ' item sub-objects it is always treated as a property name.
        Dim cMiObjeto1 As String = ""
        ' Fourth segment. No branch selects on it; it only shows up in the error text built by the
        ' Catch blocks.
        Dim cMiPropiedad1 As String = ""

        ' The comparison runs before trimming, so a value such as " limpiar " with surrounding
        ' spaces is not recognised as the command. It then goes through the ordinary path handling
        ' below as a top-level property name.
        If cTexto.ToUpper = "LIMPIAR" Then
            ' Error state is reset only here. Successful assignments elsewhere never clear it, so
            ' iUltimoNumeroError keeps the last failure until the next LIMPIAR.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' Both request objects are replaced whatever Me.Modo is, so clearing also discards
            ' anything built in the other mode. Every nested object and array is recreated lazily
            ' by later calls.
            xlspAjustarLiquidacion = New lspAFIPTest.GenerarAjusteSolicitud
            xlspAjustarRealLiquidacion = New lspAFIP.GenerarAjusteSolicitud
            ' cValor plays no part in this command.
            Return True
        End If

        ' Trimming and uppercasing make the Select Case labels match. Each label is written in
        ' camel case and passed through .ToUpper, so it equals the normalised segment. cValor is
        ' left as received; each branch uppercases it only where it compares it.
        cTexto = cTexto.Trim
        cTexto = cTexto.ToUpper
        Dim cNombrePropiedad As String
        cNombrePropiedad = ""

        Dim bTodoAndaBien As Boolean

        ' Starts True and is set to False only inside the Catch blocks. A branch that records an
        ' error without throwing, such as the tipoajuste letter check, therefore still returns
        ' True.
        bTodoAndaBien = True
        ' Peels off the first segment. With no dot, the whole path becomes cMiObjeto and cTexto is
        ' emptied, so the later IndexOf calls return -1 and leave the deeper segments empty.
        ' Example: "AJUSTEFINANCIERO.GASTO.ITEMCANTIDAD" yields AJUSTEFINANCIERO, then GASTO, then
        ' ITEMCANTIDAD, and an empty fourth segment.
        Dim nPosicion As Integer = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cMiObjeto = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cMiObjeto = cTexto
            cTexto = ""
        End If
        ' Same split on what remains after the first dot. For a one-segment path cTexto is already
        ' empty here, so cMiPropiedad becomes the empty string and the Select Case blocks fall to
        ' their Case Else.
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cMiPropiedad = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cMiPropiedad = cTexto
            cTexto = ""
        End If
        ' Third split. The text left after this step holds at most the fourth segment and anything
        ' beyond it.
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cMiObjeto1 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cMiObjeto1 = cTexto
            cTexto = ""
        End If
        ' Fourth and last split. Anything after a fourth dot stays in cTexto and is never read, so
        ' a five-segment path behaves like its first four segments.
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cMiPropiedad1 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cMiPropiedad1 = cTexto
            cTexto = ""
        End If
        ' Modo is read on every call, so the two request objects are filled independently, and
        ' switching mode between calls sends later fields to the other object. The two halves
        ' below mirror each other and differ only in the target field and in the namespace of the
        ' generated types.
        If Me.Modo = modoFiscal.Test Then
            ' A single Try covers all the routing below. Missing properties, bad indexes, Nothing
            ' parents, failed conversions and reflection errors all end in the same Catch with the
            ' same error number.
            Try
                Select Case cMiObjeto
                    ' Accepts C or D in either letter case, because cValor is uppercased only for
                    ' this comparison. The enum member is assigned directly rather than through
                    ' reflection, since the string-to-type table below has no enum case.
                    Case "tipoajuste".ToUpper
                        Select Case cValor.ToUpper
                            Case "C"
                                xlspAjustarLiquidacion.tipoAjuste = WSAFIPFE.lspAFIPTest.TipoAjuste.C
                            Case "D"
                                xlspAjustarLiquidacion.tipoAjuste = WSAFIPFE.lspAFIPTest.TipoAjuste.D
                            Case Else
                                ' An unknown letter stores error 199 without throwing. tipoAjuste
                                ' stays as it was and the function still returns True, so only
                                ' iUltimoNumeroError shows the problem. The message joins the
                                ' value and the segments without separators: value X gives "error
                                ' XTIPOAJUSTE".
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = "error " & cValor & cMiObjeto & cMiPropiedad
                        End Select
                    Case "ajustefinanciero".ToUpper
                        ' The parent is created on first use and reused afterwards. Fields set in
                        ' separate calls therefore accumulate on one AjusteFinancieroSolicitud
                        ' until LIMPIAR replaces the whole request.
                        If xlspAjustarLiquidacion.ajusteFinanciero Is Nothing Then
                            xlspAjustarLiquidacion.ajusteFinanciero = New WSAFIPFE.lspAFIPTest.AjusteFinancieroSolicitud
                        End If
                        Select Case cMiPropiedad
                            Case "gasto".ToUpper
                                Select Case cMiObjeto1
                                    ' Sizing command: cValor is the element count. For example,
                                    ' "3" builds slots 0 to 2, each holding a fresh GastoSolicitud
                                    ' that later calls reach through nIndice. Sending it again
                                    ' replaces the array and drops every value already set on the
                                    ' old elements. A non-numeric count makes CInt throw, which
                                    ' ends in error 199.
                                    Case "ITEMCANTIDAD"
                                        Dim nCantidad As Integer = CInt(cValor)
                                        ' A count of zero removes the array entirely rather than
                                        ' leaving an empty one, so the request then carries no
                                        ' gasto element at all.
                                        If nCantidad = 0 Then
                                            xlspAjustarLiquidacion.ajusteFinanciero.gasto = Nothing
                                        Else
                                            ' The number in parentheses is the last index, not the
                                            ' length. Count 3 gives bound 2 and three slots. The
                                            ' loop must fill each slot, because a new array of a
                                            ' class type holds only Nothing references.
                                            Dim Objetos As WSAFIPFE.lspAFIPTest.GastoSolicitud() = New WSAFIPFE.lspAFIPTest.GastoSolicitud(CInt(cValor) - 1) {}
                                            xlspAjustarLiquidacion.ajusteFinanciero.gasto = Objetos
                                            For x = 0 To CInt(cValor) - 1
                                                xlspAjustarLiquidacion.ajusteFinanciero.gasto(x) = New WSAFIPFE.lspAFIPTest.GastoSolicitud
                                            Next x
                                        End If
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            ' Worked example of the rewrite: segment "XYZNO" with
                                            ' value "1" becomes "XYZspecified" with value "F", and
                                            ' the Boolean case below then stores False because F
                                            ' is not one of its true spellings. With value "0",
                                            ' the value becomes "T" and the stored flag is True.
                                            ' Only the last two letters are tested, so any
                                            ' property ending in NO that receives 0 or 1 is
                                            ' redirected in the same way.
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' IgnoreCase lets the uppercased segment, or the rewritten
                                        ' name with its lowercase "specified" suffix, match the
                                        ' generated camel-case property. If no public instance
                                        ' property matches, lpropiedad is Nothing and reading
                                        ' PropertyType throws, which the Catch reports as error
                                        ' 199.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.GastoSolicitud).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        ' Dispatches on the full CLR type name to convert the text
                                        ' into the property's type. The same conversion table is
                                        ' repeated at every leaf in both modes, so a new supported
                                        ' type has to be added at each copy.
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' gasto(nIndice) must already exist. Before
                                                ' ITEMCANTIDAD the array is Nothing, and an nIndice
                                                ' at or past the count throws
                                                ' IndexOutOfRangeException; both cases end in the
                                                ' Catch without changing the request.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.gasto(nIndice), CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                ' CType applies Visual Basic string conversion, so
                                                ' "12" becomes 12. Text that is not a number, or
                                                ' that is out of range for the target width, throws
                                                ' and is reported as error 199.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.gasto(nIndice), CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                ' Int16 has the narrowest range of the integer
                                                ' cases, so values above 32767 overflow here even
                                                ' when the same text works for the wider types.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.gasto(nIndice), CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                ' The en-US number format fixes the decimal
                                                ' separator to a dot whatever the machine culture,
                                                ' so "1234.50" always becomes 1234.50. A comma is
                                                ' read as a group separator, so "1,5" becomes 15
                                                ' rather than one and a half.
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.gasto(nIndice), Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                ' Dates must be exactly eight digits in year, month,
                                                ' day order with no separators. Any other shape
                                                ' throws FormatException, which the Catch reports as
                                                ' error 199.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.gasto(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                ' Only VERDADERO, V, T and 1 count as true. Any
                                                ' other text, including TRUE or an empty string,
                                                ' stores False instead of failing, so a misspelt
                                                ' flag silently becomes False.
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.gasto(nIndice), lvalor, Nothing)
                                            Case Else
                                                ' Every other type receives the raw string. This
                                                ' succeeds for String properties, while enum,
                                                ' nullable or object-typed properties make SetValue
                                                ' throw an ArgumentException, which the Catch
                                                ' reports as error 199.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.gasto(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' Same protocol as gasto, applied to the tributo array of
                            ' ajusteFinanciero: ITEMCANTIDAD sizes the array, and any other third
                            ' segment sets a field on tributo(nIndice).
                            Case "tributo".ToUpper
                                Select Case cMiObjeto1
                                    ' Example: path "AJUSTEFINANCIERO.TRIBUTO.ITEMCANTIDAD" with
                                    ' value "2" gives tributo(0) and tributo(1) as fresh objects
                                    ' and discards any previous tributo array.
                                    Case "ITEMCANTIDAD"
                                        Dim nCantidad As Integer = CInt(cValor)
                                        If nCantidad = 0 Then
                                            xlspAjustarLiquidacion.ajusteFinanciero.tributo = Nothing
                                        Else
                                            Dim Objetos As WSAFIPFE.lspAFIPTest.TributoSolicitud() = New WSAFIPFE.lspAFIPTest.TributoSolicitud(CInt(cValor) - 1) {}
                                            xlspAjustarLiquidacion.ajusteFinanciero.tributo = Objetos
                                            For x = 0 To CInt(cValor) - 1
                                                xlspAjustarLiquidacion.ajusteFinanciero.tributo(x) = New WSAFIPFE.lspAFIPTest.TributoSolicitud
                                            Next x
                                        End If
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' The lookup targets TributoSolicitud, so a field name is
                                        ' resolved against that type alone, independently of the
                                        ' gasto lookup above.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.TributoSolicitud).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' nIndice is the same parameter used for gasto. The
                                                ' caller reuses it as the position inside whichever
                                                ' array the path names.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.tributo(nIndice), CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.tributo(nIndice), CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.tributo(nIndice), CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.tributo(nIndice), Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.tributo(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.tributo(nIndice), lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero.tributo(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' Any second segment other than GASTO or TRIBUTO is a scalar field of
                            ' ajusteFinanciero itself. On this path the third and fourth segments
                            ' are ignored.
                            Case Else
                                'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                'A codLocalidadDestino y codProvinciaDestino tengo que ponerlo a mano ya que son strings pero se usan como numeros
                                If Right(cMiPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") AndAlso
                                    (cMiPropiedad.ToUpper <> "codLocalidadDestino".ToUpper And cMiPropiedad.ToUpper <> "codProvinciaDestino".ToUpper) Then
                                    ' The exclusion list exists only in this branch and its
                                    ' production twin; elsewhere every name ending in NO is
                                    ' eligible for the rewrite. Without it, CODLOCALIDADDESTINO
                                    ' with value "1" would be cut to CODLOCALIDADDESTIspecified
                                    ' and its value flipped to "F".
                                    cMiPropiedad = cMiPropiedad.Trim
                                    cMiPropiedad = cMiPropiedad.Substring(0, cMiPropiedad.Length - 2) & "specified"
                                    'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Resolved on AjusteFinancieroSolicitud, the object ensured at the
                                ' top of this case, so a Nothing parent cannot occur here.
                                Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.AjusteFinancieroSolicitud).GetProperty(cMiPropiedad, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                Select Case lpropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        ' Writes to the single ajusteFinanciero object, so nIndice
                                        ' and nSubIndice play no part on this path.
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero, CType(cValor, System.Int64), Nothing)
                                    Case "SYSTEM.INT32"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero, CType(cValor, System.Int32), Nothing)
                                    Case "SYSTEM.INT16"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero, CType(cValor, System.Int16), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero, lvalor, Nothing)
                                    Case Else
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.ajusteFinanciero, cValor, Nothing)
                                End Select
                        End Select
                    ' EmisorAjusteSolicitud is created lazily like ajusteFinanciero. The only
                    ' nested object handled beneath it is comprobanteAAjustar; every other second
                    ' segment is a field of the emisor itself.
                    Case "emisor".ToUpper
                        If xlspAjustarLiquidacion.emisor Is Nothing Then
                            xlspAjustarLiquidacion.emisor = New WSAFIPFE.lspAFIPTest.EmisorAjusteSolicitud
                        End If
                        Select Case cMiPropiedad
                            Case "comprobanteAAjustar".ToUpper
                                ' The nested object is created on first reference even if the
                                ' field write below then throws. A failed call can therefore still
                                ' leave an empty comprobanteAAjustar in the request.
                                If xlspAjustarLiquidacion.emisor.comprobanteAAjustar Is Nothing Then
                                    xlspAjustarLiquidacion.emisor.comprobanteAAjustar = New WSAFIPFE.lspAFIPTest.ComprobanteAAjustar
                                End If
                                ' This Select has only a Case Else, so every third segment is
                                ' treated as a property of ComprobanteAAjustar. There is no
                                ' ITEMCANTIDAD branch because it is a single object, not an array.
                                Select Case cMiObjeto1
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.ComprobanteAAjustar).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' comprobanteAAjustar is a single object, so nIndice
                                                ' and nSubIndice are not used in any of these
                                                ' writes.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.emisor.comprobanteAAjustar, CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.emisor.comprobanteAAjustar, CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.emisor.comprobanteAAjustar, CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.emisor.comprobanteAAjustar, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.emisor.comprobanteAAjustar, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.emisor.comprobanteAAjustar, lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.emisor.comprobanteAAjustar, cValor, Nothing)
                                        End Select
                                End Select
                            ' Second segments other than COMPROBANTEAAJUSTAR are fields of the
                            ' emisor. Here the NO rewrite has no exception list, unlike the
                            ' ajusteFinanciero scalar branch.
                            Case Else
                                'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                If Right(cMiPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cMiPropiedad = cMiPropiedad.Trim
                                    cMiPropiedad = cMiPropiedad.Substring(0, cMiPropiedad.Length - 2) & "specified"
                                    'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Resolved on EmisorAjusteSolicitud; a name that exists only on
                                ' ComprobanteAAjustar must be sent with the comprobanteAAjustar
                                ' segment to be found.
                                Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.EmisorAjusteSolicitud).GetProperty(cMiPropiedad, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                Select Case lpropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.emisor, CType(cValor, System.Int64), Nothing)
                                    Case "SYSTEM.INT32"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.emisor, CType(cValor, System.Int32), Nothing)
                                    Case "SYSTEM.INT16"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.emisor, CType(cValor, System.Int16), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.emisor, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.emisor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.emisor, lvalor, Nothing)
                                    Case Else
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.emisor, cValor, Nothing)
                                End Select
                        End Select
                    ' Unlike the other parents, the first reference creates a one-slot array whose
                    ' slot holds Nothing, not an object. The item branches below read
                    ' itemDetalleAjusteLiquidacion(nIndice), so they throw NullReferenceException
                    ' (error 199) until ITEMCANTIDAD has filled the slots.
                    Case "itemDetalleAjusteLiquidacion".ToUpper
                        If xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion Is Nothing Then
                            ' A bound of 0 in parentheses gives exactly one element, which stays
                            ' Nothing.
                            Dim Objetos As WSAFIPFE.lspAFIPTest.ItemDetalleAjusteSolicitud() = New WSAFIPFE.lspAFIPTest.ItemDetalleAjusteSolicitud(0) {}
                            xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion = Objetos
                        End If
                        Select Case cMiPropiedad
                            Case "ajustemonetario".ToUpper
                                ' Lazy creation happens on the element picked by nIndice, so each
                                ' item gets its own AjusteMonetarioSolicitud. An nIndice beyond
                                ' the array throws here before anything is created.
                                If xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario Is Nothing Then
                                    xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario = New WSAFIPFE.lspAFIPTest.AjusteMonetarioSolicitud
                                End If
                                ' Only a Case Else again: the third segment is always a property
                                ' of ajusteMonetario, resolved by reflection.
                                Select Case cMiObjeto1
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Resolved on AjusteMonetarioSolicitud. The same field
                                        ' name under AJUSTEFISICO resolves against a different
                                        ' type.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.AjusteMonetarioSolicitud).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' Each write reaches the nested object through the
                                                ' item at nIndice, so the target item must already
                                                ' be filled by ITEMCANTIDAD.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, cValor, Nothing)
                                        End Select
                                End Select
                            ' Same pattern as ajustemonetario, on a separate AjusteFisicoSolicitud
                            ' per item. Both sub-objects can be filled on the same item in
                            ' successive calls.
                            Case "ajustefisico".ToUpper
                                If xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico Is Nothing Then
                                    xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico = New WSAFIPFE.lspAFIPTest.AjusteFisicoSolicitud
                                End If
                                Select Case cMiObjeto1
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Resolved on AjusteFisicoSolicitud. The NO rewrite above
                                        ' has already run on cMiObjeto1, so the lookup may use the
                                        ' "specified" name.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.AjusteFisicoSolicitud).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, cValor, Nothing)
                                        End Select
                                End Select
                            ' Two spellings, the element type's name and the field's name, reach
                            ' the same ajusteCompraAsociada array of the item at nIndice.
                            Case "liquidacioncompraasociada".ToUpper, "ajusteCompraAsociada".ToUpper
                                Select Case cMiObjeto1
                                    ' Sizing is per item. For example,
                                    ' "ITEMDETALLEAJUSTELIQUIDACION.AJUSTECOMPRAASOCIADA.ITEMCANTIDAD"
                                    ' with value "2" and nIndice 1 gives item 1 two fresh
                                    ' LiquidacionCompraAsociada objects and leaves the other items
                                    ' untouched.
                                    Case "ITEMCANTIDAD"
                                        Dim nCantidad As Integer = CInt(cValor)
                                        If nCantidad = 0 Then
                                            ' Zero removes the array from this item only; the
                                            ' other items keep theirs.
                                            xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada = Nothing
                                        Else
                                            Dim Objetos As WSAFIPFE.lspAFIPTest.LiquidacionCompraAsociada() = New WSAFIPFE.lspAFIPTest.LiquidacionCompraAsociada(CInt(cValor) - 1) {}
                                            xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada = Objetos
                                            For x = 0 To CInt(cValor) - 1
                                                xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(x) = New WSAFIPFE.lspAFIPTest.LiquidacionCompraAsociada
                                            Next x
                                        End If
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.LiquidacionCompraAsociada).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' Two-level addressing: nIndice picks the item and
                                                ' nSubIndice the entry. For example, nIndice 1 with
                                                ' nSubIndice 0 writes to the first entry of the
                                                ' second item. A sub-index past the entry count
                                                ' throws and is reported as error 199.
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' Sizing the item array rebuilds every item and discards their
                            ' ajusteMonetario, ajusteFisico and ajusteCompraAsociada content, so
                            ' this call must come before any item field. After a count of 0, the
                            ' next item path recreates the one-slot array with its slot set to
                            ' Nothing.
                            Case "ITEMCANTIDAD"
                                Dim nCantidad As Integer = CInt(cValor)
                                If nCantidad = 0 Then
                                    xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion = Nothing
                                Else
                                    ' Count 4 gives bound 3 and four ItemDetalleAjusteSolicitud
                                    ' objects at indexes 0 to 3.
                                    Dim Objetos As WSAFIPFE.lspAFIPTest.ItemDetalleAjusteSolicitud() = New WSAFIPFE.lspAFIPTest.ItemDetalleAjusteSolicitud(CInt(cValor) - 1) {}
                                    xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion = Objetos
                                    For x = 0 To CInt(cValor) - 1
                                        xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(x) = New WSAFIPFE.lspAFIPTest.ItemDetalleAjusteSolicitud
                                    Next x
                                End If
                            ' Other second segments are direct fields of item nIndice. The NO
                            ' rewrite here has no exception list.
                            Case Else
                                'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                If Right(cMiPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cMiPropiedad = cMiPropiedad.Trim
                                    cMiPropiedad = cMiPropiedad.Substring(0, cMiPropiedad.Length - 2) & "specified"
                                    'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Resolved on ItemDetalleAjusteSolicitud, the element type of the
                                ' array ensured at the top of this case.
                                Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.ItemDetalleAjusteSolicitud).GetProperty(cMiPropiedad, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                Select Case lpropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, System.Int64), Nothing)
                                    Case "SYSTEM.INT32"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, System.Int32), Nothing)
                                    Case "SYSTEM.INT16"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, System.Int16), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice), Convert.ToDecimal(cValor, formatProvider), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice), lvalor, Nothing)
                                    Case Else
                                        lpropiedad.SetValue(xlspAjustarLiquidacion.itemDetalleAjusteLiquidacion(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' First segments not handled above are fields of the request object itself, as
                    ' in a one-segment path. Any deeper segments are ignored on this path.
                    Case Else

                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                        If Right(cMiObjeto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' At this level the rewrite works on the first segment, because that
                            ' is the property name on the request object.
                            cMiObjeto = cMiObjeto.Trim
                            cMiObjeto = cMiObjeto.Substring(0, cMiObjeto.Length - 2) & "specified"
                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        ' Resolved on GenerarAjusteSolicitud. A first segment that names neither a
                        ' handled case nor a property leaves lpropiedad as Nothing and ends in
                        ' error 199.
                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIPTest.GenerarAjusteSolicitud).GetProperty(cMiObjeto, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                lpropiedad.SetValue(xlspAjustarLiquidacion, CType(cValor, System.Int64), Nothing)
                            Case "SYSTEM.INT32"
                                lpropiedad.SetValue(xlspAjustarLiquidacion, CType(cValor, System.Int32), Nothing)
                            Case "SYSTEM.INT16"
                                lpropiedad.SetValue(xlspAjustarLiquidacion, CType(cValor, System.Int16), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                lpropiedad.SetValue(xlspAjustarLiquidacion, Convert.ToDecimal(cValor, formatProvider), Nothing)
                            Case "SYSTEM.DATETIME"
                                lpropiedad.SetValue(xlspAjustarLiquidacion, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lvalor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                lpropiedad.SetValue(xlspAjustarLiquidacion, lvalor, Nothing)
                            Case Else
                                lpropiedad.SetValue(xlspAjustarLiquidacion, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' Every failure converges here. The message carries the exception text, then the
                ' segments and nIndice with no separators, so AJUSTEFINANCIERO, GASTO, X, an empty
                ' fourth segment and nIndice 0 give "... error propiedadAJUSTEFINANCIEROGASTOX0".
                ' A segment already rewritten to its "specified" form appears rewritten. Parents
                ' created before the exception stay in the request.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cMiObjeto & cMiPropiedad & cMiObjeto1 & cMiPropiedad1 & nIndice.ToString
                bTodoAndaBien = False
            End Try
        Else
            ' Production twin of the test block: the same paths, lazy creation and conversions,
            ' applied to xlspAjustarRealLiquidacion with lspAFIP types. Both modes accept
            ' identical paths only if both blocks are edited together.
            Try
                Select Case cMiObjeto

                    ' The blank line aside, the case labels match the test block one for one, so a
                    ' path that works in test mode routes the same way here.
                    Case "tipoajuste".ToUpper
                        Select Case cValor.ToUpper
                            Case "C"
                                ' The lspAFIP enum is a distinct type from the test enum, so each
                                ' block assigns its own member.
                                xlspAjustarRealLiquidacion.tipoAjuste = WSAFIPFE.lspAFIP.TipoAjuste.C
                            Case "D"
                                xlspAjustarRealLiquidacion.tipoAjuste = WSAFIPFE.lspAFIP.TipoAjuste.D
                            Case Else
                                ' As in test mode, an unknown letter records error 199 but leaves
                                ' the return value True.
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = "error " & cValor & cMiObjeto & cMiPropiedad
                        End Select
                    Case "ajustefinanciero".ToUpper
                        ' The parent is created once and then shared by all later ajustefinanciero
                        ' calls in production mode until LIMPIAR.
                        If xlspAjustarRealLiquidacion.ajusteFinanciero Is Nothing Then
                            xlspAjustarRealLiquidacion.ajusteFinanciero = New WSAFIPFE.lspAFIP.AjusteFinancieroSolicitud
                        End If
                        Select Case cMiPropiedad
                            Case "gasto".ToUpper
                                Select Case cMiObjeto1
                                    Case "ITEMCANTIDAD"
                                        ' Non-numeric text throws in CInt before the old array is
                                        ' touched, so a failed sizing call keeps the previous
                                        ' gasto array intact.
                                        Dim nCantidad As Integer = CInt(cValor)
                                        If nCantidad = 0 Then
                                            xlspAjustarRealLiquidacion.ajusteFinanciero.gasto = Nothing
                                        Else
                                            ' Count 2 gives bound 1 and slots 0 and 1, each filled
                                            ' by the loop with a new lspAFIP GastoSolicitud.
                                            Dim Objetos As WSAFIPFE.lspAFIP.GastoSolicitud() = New WSAFIPFE.lspAFIP.GastoSolicitud(CInt(cValor) - 1) {}
                                            xlspAjustarRealLiquidacion.ajusteFinanciero.gasto = Objetos
                                            For x = 0 To CInt(cValor) - 1
                                                xlspAjustarRealLiquidacion.ajusteFinanciero.gasto(x) = New WSAFIPFE.lspAFIP.GastoSolicitud
                                            Next x
                                        End If
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' The lookup targets the production GastoSolicitud type;
                                        ' property names are resolved against it with case
                                        ' ignored.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.GastoSolicitud).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' gasto(nIndice) must exist. An unsized array or an
                                                ' out-of-range index throws and is reported as error
                                                ' 199.
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.gasto(nIndice), CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.gasto(nIndice), CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.gasto(nIndice), CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                ' The dot is the decimal separator regardless of the
                                                ' server's regional settings, so the same text
                                                ' produces the same amount in both modes.
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.gasto(nIndice), Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                ' An eight-digit, year-first text is required; any
                                                ' other format throws and ends in the Catch.
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.gasto(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                ' Only VERDADERO, V, T and 1 give True; all other
                                                ' text gives False.
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.gasto(nIndice), lvalor, Nothing)
                                            Case Else
                                                ' Non-string targets reject the raw text with an
                                                ' exception that the Catch turns into error 199.
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.gasto(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            Case "tributo".ToUpper
                                Select Case cMiObjeto1
                                    Case "ITEMCANTIDAD"
                                        ' Zero clears the tributo array; a positive count rebuilds
                                        ' it with fresh elements and loses earlier values.
                                        Dim nCantidad As Integer = CInt(cValor)
                                        If nCantidad = 0 Then
                                            xlspAjustarRealLiquidacion.ajusteFinanciero.tributo = Nothing
                                        Else
                                            ' Bound is count minus one, so value "1" gives a
                                            ' single slot at index 0.
                                            Dim Objetos As WSAFIPFE.lspAFIP.TributoSolicitud() = New WSAFIPFE.lspAFIP.TributoSolicitud(CInt(cValor) - 1) {}
                                            xlspAjustarRealLiquidacion.ajusteFinanciero.tributo = Objetos
                                            For x = 0 To CInt(cValor) - 1
                                                xlspAjustarRealLiquidacion.ajusteFinanciero.tributo(x) = New WSAFIPFE.lspAFIP.TributoSolicitud
                                            Next x
                                        End If
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Resolved on the production TributoSolicitud; the NO
                                        ' rewrite has already run on cMiObjeto1.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.TributoSolicitud).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' nIndice addresses the tributo array here; the same
                                                ' parameter addresses gasto on the sibling branch.
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.tributo(nIndice), CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.tributo(nIndice), CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.tributo(nIndice), CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.tributo(nIndice), Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.tributo(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.tributo(nIndice), lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero.tributo(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' Scalar fields of ajusteFinanciero, with the same two-name exclusion
                            ' from the NO rewrite as in test mode.
                            Case Else
                                'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                'A codLocalidadDestino y codProvinciaDestino tengo que ponerlo a mano ya que son strings pero se usan como numeros
                                If Right(cMiPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") AndAlso
                                (cMiPropiedad.ToUpper <> "codLocalidadDestino".ToUpper And cMiPropiedad.ToUpper <> "codProvinciaDestino".ToUpper) Then
                                    ' Reached only for names ending in NO other than
                                    ' codLocalidadDestino and codProvinciaDestino, given a value
                                    ' from the boolean list.
                                    cMiPropiedad = cMiPropiedad.Trim
                                    cMiPropiedad = cMiPropiedad.Substring(0, cMiPropiedad.Length - 2) & "specified"
                                    'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Resolved on the production AjusteFinancieroSolicitud, which was
                                ' ensured at the top of this case.
                                Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.AjusteFinancieroSolicitud).GetProperty(cMiPropiedad, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                Select Case lpropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero, CType(cValor, System.Int64), Nothing)
                                    Case "SYSTEM.INT32"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero, CType(cValor, System.Int32), Nothing)
                                    Case "SYSTEM.INT16"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero, CType(cValor, System.Int16), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero, lvalor, Nothing)
                                    Case Else
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.ajusteFinanciero, cValor, Nothing)
                                End Select
                        End Select
                    Case "emisor".ToUpper
                        ' Created on first use. A later failure inside this case does not remove
                        ' it.
                        If xlspAjustarRealLiquidacion.emisor Is Nothing Then
                            xlspAjustarRealLiquidacion.emisor = New WSAFIPFE.lspAFIP.EmisorAjusteSolicitud
                        End If
                        Select Case cMiPropiedad
                            Case "comprobanteAAjustar".ToUpper
                                ' Created before the field write, so it exists even when that
                                ' write then fails.
                                If xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar Is Nothing Then
                                    xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar = New WSAFIPFE.lspAFIP.ComprobanteAAjustar
                                End If
                                Select Case cMiObjeto1
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Every third segment under comprobanteAAjustar resolves
                                        ' against the production ComprobanteAAjustar type.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.ComprobanteAAjustar).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar, CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar, CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar, CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar, lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor.comprobanteAAjustar, cValor, Nothing)
                                        End Select
                                End Select
                            ' Fields of the production emisor itself. Any name ending in NO with a
                            ' boolean-list value is rewritten to its "specified" form.
                            Case Else
                                'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                If Right(cMiPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cMiPropiedad = cMiPropiedad.Trim
                                    cMiPropiedad = cMiPropiedad.Substring(0, cMiPropiedad.Length - 2) & "specified"
                                    'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Resolved on the production EmisorAjusteSolicitud.
                                Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.EmisorAjusteSolicitud).GetProperty(cMiPropiedad, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                Select Case lpropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor, CType(cValor, System.Int64), Nothing)
                                    Case "SYSTEM.INT32"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor, CType(cValor, System.Int32), Nothing)
                                    Case "SYSTEM.INT16"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor, CType(cValor, System.Int16), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor, lvalor, Nothing)
                                    Case Else
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.emisor, cValor, Nothing)
                                End Select
                        End Select
                    Case "itemDetalleAjusteLiquidacion".ToUpper
                        ' As in test mode, this creates one slot holding Nothing. Item sub-paths
                        ' throw until ITEMCANTIDAD fills the array.
                        If xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion Is Nothing Then
                            Dim Objetos As WSAFIPFE.lspAFIP.ItemDetalleAjusteSolicitud() = New WSAFIPFE.lspAFIP.ItemDetalleAjusteSolicitud(0) {}
                            xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion = Objetos
                        End If
                        Select Case cMiPropiedad
                            Case "ajustemonetario".ToUpper
                                ' Per-item lazy creation. An index beyond the array throws before
                                ' the object is made.
                                If xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario Is Nothing Then
                                    xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario = New WSAFIPFE.lspAFIP.AjusteMonetarioSolicitud
                                End If
                                Select Case cMiObjeto1
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Resolved on the production AjusteMonetarioSolicitud for
                                        ' the item at nIndice.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.AjusteMonetarioSolicitud).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, cValor, Nothing)
                                        End Select
                                End Select
                            Case "ajustefisico".ToUpper
                                ' Each item gets its own production AjusteFisicoSolicitud, created
                                ' on first reference.
                                If xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico Is Nothing Then
                                    xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico = New WSAFIPFE.lspAFIP.AjusteFisicoSolicitud
                                End If
                                Select Case cMiObjeto1
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Resolved on the production AjusteFisicoSolicitud; the
                                        ' third segment is always a field name here.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.AjusteFisicoSolicitud).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, cValor, Nothing)
                                        End Select
                                End Select
                            ' Both spellings map to the item's ajusteCompraAsociada array, as in
                            ' test mode.
                            Case "liquidacioncompraasociada".ToUpper, "ajusteCompraAsociada".ToUpper
                                Select Case cMiObjeto1
                                    Case "ITEMCANTIDAD"
                                        Dim nCantidad As Integer = CInt(cValor)
                                        If nCantidad = 0 Then
                                            xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada = Nothing
                                        Else
                                            ' Sized per item at nIndice. Count N gives indexes 0
                                            ' to N-1, each filled with a new production
                                            ' LiquidacionCompraAsociada.
                                            Dim Objetos As WSAFIPFE.lspAFIP.LiquidacionCompraAsociada() = New WSAFIPFE.lspAFIP.LiquidacionCompraAsociada(CInt(cValor) - 1) {}
                                            xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada = Objetos
                                            For x = 0 To CInt(cValor) - 1
                                                xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(x) = New WSAFIPFE.lspAFIP.LiquidacionCompraAsociada
                                            Next x
                                        End If
                                    Case Else
                                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                        If Right(cMiObjeto1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cMiObjeto1 = cMiObjeto1.Trim
                                            cMiObjeto1 = cMiObjeto1.Substring(0, cMiObjeto1.Length - 2) & "specified"
                                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Resolved on the production LiquidacionCompraAsociada
                                        ' type.
                                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.LiquidacionCompraAsociada).GetProperty(cMiObjeto1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' nIndice picks the item and nSubIndice the entry
                                                ' within it. Either index out of range ends in error
                                                ' 199.
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, System.Int64), Nothing)
                                            Case "SYSTEM.INT32"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, System.Int32), Nothing)
                                            Case "SYSTEM.INT16"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, System.Int16), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), Convert.ToDecimal(cValor, formatProvider), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), lvalor, Nothing)
                                            Case Else
                                                lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' Rebuilding the item array discards every item's nested content, so
                            ' this must precede item fields in production mode as well.
                            Case "ITEMCANTIDAD"
                                Dim nCantidad As Integer = CInt(cValor)
                                If nCantidad = 0 Then
                                    xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion = Nothing
                                Else
                                    Dim Objetos As WSAFIPFE.lspAFIP.ItemDetalleAjusteSolicitud() = New WSAFIPFE.lspAFIP.ItemDetalleAjusteSolicitud(CInt(cValor) - 1) {}
                                    xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion = Objetos
                                    For x = 0 To CInt(cValor) - 1
                                        xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(x) = New WSAFIPFE.lspAFIP.ItemDetalleAjusteSolicitud
                                    Next x
                                End If
                            ' Direct fields of production item nIndice, with no exception list for
                            ' the NO rewrite.
                            Case Else
                                'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                                If Right(cMiPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cMiPropiedad = cMiPropiedad.Trim
                                    cMiPropiedad = cMiPropiedad.Substring(0, cMiPropiedad.Length - 2) & "specified"
                                    'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Resolved on the production ItemDetalleAjusteSolicitud.
                                Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.ItemDetalleAjusteSolicitud).GetProperty(cMiPropiedad, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                Select Case lpropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, System.Int64), Nothing)
                                    Case "SYSTEM.INT32"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, System.Int32), Nothing)
                                    Case "SYSTEM.INT16"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, System.Int16), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice), Convert.ToDecimal(cValor, formatProvider), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice), lvalor, Nothing)
                                    Case Else
                                        lpropiedad.SetValue(xlspAjustarRealLiquidacion.itemDetalleAjusteLiquidacion(nIndice), cValor, Nothing)
                                End Select
                        End Select
                    ' Fields of the production request itself. The first segment is the property
                    ' name, and deeper segments are ignored.
                    Case Else

                        'chequeo si tengo palabra NO al final, ya que es probable que la propiedad sea SI/NO, y el elemento que requiere sea XXXXSpecified
                        If Right(cMiObjeto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cMiObjeto = cMiObjeto.Trim
                            cMiObjeto = cMiObjeto.Substring(0, cMiObjeto.Length - 2) & "specified"
                            'Si me pasaron VERDADERO/F/1/V/T el valor que asigno a la propiedad lo cambio a FALSO, porque sino se borraria el valor. Si me pasaron FALSO/F/T/0 lo paso a VERDADERO
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        ' Resolved on the production GenerarAjusteSolicitud. An unknown first
                        ' segment leaves lpropiedad as Nothing and ends in error 199.
                        Dim lpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.lspAFIP.GenerarAjusteSolicitud).GetProperty(cMiObjeto, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                        Select Case lpropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                lpropiedad.SetValue(xlspAjustarRealLiquidacion, CType(cValor, System.Int64), Nothing)
                            Case "SYSTEM.INT32"
                                lpropiedad.SetValue(xlspAjustarRealLiquidacion, CType(cValor, System.Int32), Nothing)
                            Case "SYSTEM.INT16"
                                lpropiedad.SetValue(xlspAjustarRealLiquidacion, CType(cValor, System.Int16), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatProvider As System.IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                lpropiedad.SetValue(xlspAjustarRealLiquidacion, Convert.ToDecimal(cValor, formatProvider), Nothing)
                            Case "SYSTEM.DATETIME"
                                lpropiedad.SetValue(xlspAjustarRealLiquidacion, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lvalor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lvalor = True
                                lpropiedad.SetValue(xlspAjustarRealLiquidacion, lvalor, Nothing)
                            Case Else
                                lpropiedad.SetValue(xlspAjustarRealLiquidacion, cValor, Nothing)
                        End Select
                End Select

            Catch ex As Exception
                ' Same error number and message layout as in test mode, so callers cannot tell
                ' from the error alone which mode failed.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cMiObjeto & cMiPropiedad & cMiObjeto1 & cMiPropiedad1 & nIndice.ToString
                bTodoAndaBien = False
            End Try
        End If

        ' True unless a Catch ran. The LIMPIAR command has already returned True earlier.
        Return bTodoAndaBien

    End Function

End Class
