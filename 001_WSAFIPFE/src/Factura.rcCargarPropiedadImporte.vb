Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Math
Imports System.Reflection
Imports Microsoft.VisualBasic
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.ServiceModel


Partial Public Class Factura

#Region "EXPERIMENTAL"
    ''' <summary>
    ''' Sets one field of the delivery-note request being built, from a dotted key and a text value.
    ''' Returns True when no exception occurs. On a caught failure it returns False and records
    ''' error 199 with a message. In Test mode only the rcAFIPTest objects change; in any other mode
    ''' only the rcAFIP objects change.
    ''' </summary>
    Public Function rcCargarPropiedadImporte(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean

        ' Version 1 leaves before anything runs, even LIMPIAR. The result is then False, and no
        ' error code or message is set.
        Select Case rcVersion
            Case 1
                Exit Function
        End Select

        ' The locals come in three sets, one per nesting depth. objPropertyInfo,
        ' objNumberFormatInfo and ba serve top-level and receipt fields. The Sub set serves goods,
        ' contingency and trip fields, and the SubSub set serves vehicle fields. Each one is
        ' assigned inside its branch before it is read.
        Dim nPos As Integer
        Dim cPropiedad As String
        Dim cPropiedadT As String
        Dim cSubPropiedad As String
        Dim cSubSubPropiedad As String
        ' The fourth segment is split off like the others, but no branch selects on it. It only
        ' appears in the error message built in the Catch.
        Dim cSubSubSubPropiedad As String

        Dim objPropertyInfo As System.Reflection.PropertyInfo
        Dim objNumberFormatInfo As System.Globalization.NumberFormatInfo
        Dim ba As Boolean
        ' xx is the counter for every ITEMCANTIDAD loop. At most one of those loops runs per call,
        ' so sharing it is harmless.
        Dim xx As Integer
        Dim objPropertyInfoSub As System.Reflection.PropertyInfo
        Dim objNumberFormatInfoSub As System.Globalization.NumberFormatInfo
        Dim baSub As Boolean
        Dim objPropertyInfoSubSub As System.Reflection.PropertyInfo
        Dim objNumberFormatInfoSubSub As System.Globalization.NumberFormatInfo
        Dim baSubSub As Boolean


        ' This check runs before the key is trimmed, so LIMPIAR must arrive with no surrounding
        ' spaces. It clears the error state and rebuilds the test and production objects whatever
        ' Modo is, along with both receptor arrays. A Nothing key throws here, outside any Try,
        ' and reaches the caller instead of setting error 199.
        If cTexto.ToUpper = "LIMPIAR" Then
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' The objects are replaced rather than emptied. This is what drops the goods,
            ' contingencies and trip built by earlier calls, because every later call reaches its
            ' data through these fields.
            xrcRemitoImporte = New rcAFIPTest.RemitoImporteType
            xrcRealRemitoImporte = New rcAFIP.RemitoImporteType
            ' AutorizacionSimpleType is an enum, as its A and D members below show. New on it
            ' gives the enum's zero value, not an object.
            xrcAutorizarRemito = New rcAFIPTest.AutorizacionSimpleType
            ' These are one-slot arrays whose only element is Nothing. A count still has to be
            ' given through ITEMCANTIDAD before any item field is set.
            xrcRegistrarRecepcionMercaderia = New rcAFIPTest.RecepcionMercaderiaType(0) {}
            ' The production authorisation value is reset the same way, so after LIMPIAR both
            ' modes start from the zero value.
            xrcRealAutorizarRemito = New rcAFIP.AutorizacionSimpleType
            xrcRealRegistrarRecepcionMercaderia = New rcAFIP.RecepcionMercaderiaType(0) {}
            ' The receptor arrays are only reset here. No other key handled by this method writes
            ' to them.
            xrhReceptores = New rhAFIPTest.ReceptoresType(0) {}
            xrcReceptores = New rcAFIPTest.ReceptoresType(0) {}
            ' LIMPIAR ignores cValor, nIndice and nSubIndice, and it returns before the key is
            ' split.
            rcCargarPropiedadImporte = True
            Exit Function
        End If

        ' The segment variables are reset at the start of every call. Only the class fields carry
        ' state from one call to the next.
        cPropiedad = ""
        cSubPropiedad = ""
        cSubSubPropiedad = ""
        cSubSubSubPropiedad = ""
        ' The key is trimmed as a whole, but the segments are not trimmed one by one. " VIAJE .
        ' VEHICULO" keeps "VIAJE " as its first segment, so it matches no group case. It then
        ' falls to the top-level lookup, where GetProperty finds no such name and the call ends as
        ' error 199.
        cTexto = cTexto.Trim.ToUpper
        cPropiedadT = ""
        ' True is the default result, so every path that ends without an exception reports
        ' success. That includes the early exits after ITEMCANTIDAD.
        rcCargarPropiedadImporte = True

        ' Separo Propiedad SubPropiedad SubSubPropiedad
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            ' Substring(0, nPos) stops before the dot and Substring(nPos + 1) starts after it. A
            ' leading dot, as in ".X", gives an empty first segment. That segment matches no case,
            ' and its lookup by an empty name ends as error 199.
            cPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If
        ' When no dot remains, the whole rest becomes this segment and cTexto is emptied. Every
        ' later segment then comes out as an empty string, not Nothing, so Right and Substring on
        ' it do not throw.
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cSubPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cSubPropiedad = cTexto
            cTexto = ""
        End If

        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cSubSubPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cSubSubPropiedad = cTexto
            cTexto = ""
        End If
        ' Text after a fourth dot is discarded. "A.B.C.D.E" keeps D as the fourth segment and
        ' drops E. If that call fails, the message shows ABCD followed by the index.
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cSubSubSubPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cSubSubSubPropiedad = cTexto
            cTexto = ""
        End If


        ' Test and production keep separate objects. Switching Modo between calls leaves whatever
        ' was built under the other mode unchanged.
        If Modo = modoFiscal.Test Then
            Try
                ' The cases are tried in order on the first segment only. The dedicated names,
                ' such as TIPORECEPTOR or CODDOMDESTINONO, are therefore caught before the
                ' reflection fallback in Case Else can see them.
                Select Case cPropiedad
                    ' Upper-casing the literal keeps the label readable while still matching the
                    ' upper-cased key.
                    Case "registrarrecepcionmercaderia".ToUpper
                        ' A missing array is rebuilt with a single slot that holds Nothing, not an
                        ' object. A field sent before ITEMCANTIDAD therefore targets Nothing, and
                        ' SetValue fails with error 199. ITEMCANTIDAD has to come first.
                        If xrcRegistrarRecepcionMercaderia Is Nothing Then
                            xrcRegistrarRecepcionMercaderia = New rcAFIPTest.RecepcionMercaderiaType(0) {}
                        End If

                        ' ITEMCANTIDAD is written as an upper-case literal. It matches because the
                        ' segment was upper-cased together with the rest of the key.
                        Select Case cSubPropiedad
                            Case "ITEMCANTIDAD"
                                ' Zero sets the array to Nothing. The next field for this group
                                ' then rebuilds the one-slot array above and keeps failing until a
                                ' new count arrives. A non-numeric count throws and ends as error
                                ' 199.
                                If CType(cValor, Integer) = 0 Then
                                    xrcRegistrarRecepcionMercaderia = Nothing
                                Else
                                    ' ReDim without Preserve drops every item filled earlier, so
                                    ' resizing after fields were set starts again from blank
                                    ' objects. With cValor "3" the array gets indexes 0 to 2, each
                                    ' holding a new empty item.
                                    ReDim xrcRegistrarRecepcionMercaderia(CInt(cValor) - 1)
                                    ' The loop bound is evaluated once, before the first pass. The
                                    ' loop therefore creates exactly as many items as the ReDim
                                    ' made slots, and each slot gets its own object, so items at
                                    ' different nIndice values never share state.
                                    For xx = 0 To CInt(cValor) - 1
                                        xrcRegistrarRecepcionMercaderia(xx) = New rcAFIPTest.RecepcionMercaderiaType()
                                    Next
                                End If
                                Exit Function
                            ' Every other second segment names a RecepcionMercaderiaType field,
                            ' and any third or fourth segment is ignored. The NO check below uses
                            ' And, which evaluates both sides. A Nothing value therefore throws on
                            ' ToUpper and ends as error 199.
                            Case Else
                                ' A name ending in NO with a boolean-like value is redirected to
                                ' the matching "specified" flag, with the meaning inverted. Key
                                ' "XNO" with "1" sets Xspecified to False, and with "0" sets it to
                                ' True. The lower-case suffix still matches because the lookup
                                ' ignores case. A value outside the seven listed skips this
                                ' rewrite, so the lookup keeps the NO suffix. A property whose
                                ' real name ends in NO can't take these seven values through this
                                ' path.
                                If Microsoft.VisualBasic.Right(cSubPropiedad, 2).ToUpper = "NO" And _
                                   (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    ' Trim can only remove leading spaces here, because trailing
                                    ' ones would already have stopped the segment from ending in
                                    ' NO. The segment " XNO" from "A. XNO" becomes XNO before the
                                    ' cut.
                                    cSubPropiedad = cSubPropiedad.Trim
                                    ' The last two characters are cut and the suffix is added. XNO
                                    ' has length 3, so Substring(0, 1) gives X and the name
                                    ' becomes Xspecified. A segment that is just NO becomes
                                    ' "specified".
                                    cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"
                                    ' The replacement letter is converted by whatever type the
                                    ' looked-up property has. A Boolean flag takes it as intended.
                                    ' A numeric target then fails with error 199, and a string
                                    ' target stores the letter T or F.
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' IgnoreCase is needed because every segment was upper-cased. An
                                ' unknown or empty name returns Nothing, and reading PropertyType
                                ' from it throws into the Catch. A group key with no sub-property,
                                ' such as "MERCADERIA" alone, fails this way.
                                objPropertyInfo = GetType(rcAFIPTest.RecepcionMercaderiaType).GetProperty(cSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                ' Types are matched by FullName, so only these six get a
                                ' conversion. A Double, nullable, enum or nested-type property
                                ' falls to Case Else and gets the raw string. SetValue rejects
                                ' that, giving error 199. For this reason tiporeceptor,
                                ' tipomovimiento and autorizarremito have their own cases below.
                                Select Case objPropertyInfo.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        ' nIndice is zero-based and must be below the count given
                                        ' through ITEMCANTIDAD. Outside that range the array
                                        ' access throws and ends as error 199. nSubIndice is never
                                        ' read.
                                        objPropertyInfo.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        ' The conversion from string goes through the Visual Basic
                                        ' rules. A value too large for the target type throws
                                        ' OverflowException and ends as error 199; for Int16 the
                                        ' limit is 32767.
                                        objPropertyInfo.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        objPropertyInfo.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        ' en-US with user overrides off fixes the decimal
                                        ' separator to a dot, whatever the machine's regional
                                        ' settings are. A comma is read as a thousands separator,
                                        ' so "1234.50" gives 1234.5 but "1,5" gives 15.
                                        objNumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' Convert.ToDecimal uses the Number style. Leading or
                                        ' trailing spaces, a leading minus sign and thousands
                                        ' commas are accepted. A currency sign, an exponent such
                                        ' as "1E3" or an empty value throws, and the call ends as
                                        ' error 199 rather than storing zero.
                                        objPropertyInfo.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), Convert.ToDecimal(cValor, objNumberFormatInfo), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Only eight digits in year, month, day order are
                                        ' accepted. Separators or a time part make ParseExact
                                        ' throw, which ends as error 199.
                                        objPropertyInfo.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        ba = False
                                        ' Only VERDADERO, 1, V and T count as true. Anything else,
                                        ' including TRUE or S, stores False without an error.
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            ba = True
                                        End If
                                        objPropertyInfo.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), ba, Nothing)
                                    Case Else
                                        ' String properties take the value exactly as given.
                                        ' Unlike the key, the value is neither trimmed nor
                                        ' upper-cased.
                                        objPropertyInfo.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' This holds one value for the whole request, so the sub-property and nIndice
                    ' are ignored. Sending it again replaces the earlier value.
                    Case "autorizarremito".ToUpper
                        ' The field is reset to the enum's zero value before the value is read.
                        ' When CInt below throws, the reset has already happened. A rejected value
                        ' therefore leaves the zero value in place, not the earlier A or D.
                        xrcAutorizarRemito = New rcAFIPTest.AutorizacionSimpleType
                        ' The comparison is upper-cased, so "a" and "d" match as well.
                        Select Case cValor.ToUpper
                            Case "A"
                                xrcAutorizarRemito = rcAFIPTest.AutorizacionSimpleType.A
                            Case "D"
                                xrcAutorizarRemito = rcAFIPTest.AutorizacionSimpleType.D
                            Case Else
                                ' Any other value is converted to the enum by its number, without
                                ' checking that it names a member. A non-numeric value throws and
                                ' ends as error 199.
                                xrcAutorizarRemito = CInt(cValor)
                        End Select

                    'MERCADERIA

                    Case "arrayMercaderia".ToUpper, "mercaderia".ToUpper, "arrayMercaderias".ToUpper, "mercaderias".ToUpper
                        ' The same one-empty-slot rule as for the receipt array applies. Fields
                        ' sent before ITEMCANTIDAD target Nothing and fail.
                        If xrcRemitoImporte.arrayMercaderias Is Nothing Then
                            ' The goods and contingency arrays live inside xrcRemitoImporte, which
                            ' this method creates only in LIMPIAR. If that object is Nothing,
                            ' reading the array throws and the call ends as error 199.
                            ReDim xrcRemitoImporte.arrayMercaderias(0)
                        End If

                        ' Only ITEMCANTIDAD and UNIDADMEDIDA are named here. Every other second
                        ' segment is looked up as a MercaderiaType field.
                        Select Case cSubPropiedad
                            Case "ITEMCANTIDAD"
                                If CType(cValor, Integer) = 0 Then
                                    xrcRemitoImporte.arrayMercaderias = Nothing
                                Else
                                    ReDim xrcRemitoImporte.arrayMercaderias(CInt(cValor) - 1)
                                    For xx = 0 To CInt(cValor) - 1
                                        ' Items are created as rcAFIPTest.MercaderiaType, so only
                                        ' properties of that type can be set through nIndice.
                                        xrcRemitoImporte.arrayMercaderias(xx) = New rcAFIPTest.MercaderiaType()
                                    Next
                                End If
                                Exit Function
                            Case "unidadmedida".ToUpper

                                Select Case CType(cValor, Integer)
                                    Case 1
                                    Case 0
                                    Case Else

                                End Select
                                Exit Function

                            Case Else
                                If Microsoft.VisualBasic.Right(cSubPropiedad, 2).ToUpper = "NO" And _
                                   (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubPropiedad = cSubPropiedad.Trim
                                    ' Goods fields use the same rewrite. "MERCADERIA.XNO" with
                                    ' value "V" sets Xspecified on item nIndice to False.
                                    cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Filling three goods items with two fields each takes one
                                ' ITEMCANTIDAD call with "3", then six calls with nIndice 0, 1 and
                                ' 2. An nIndice of 3 throws IndexOutOfRangeException and ends as
                                ' error 199.
                                objPropertyInfoSub = GetType(rcAFIPTest.MercaderiaType).GetProperty(cSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case objPropertyInfoSub.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayMercaderias(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayMercaderias(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayMercaderias(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        objNumberFormatInfoSub = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' With en-US rules and user overrides off, "1,234.50"
                                        ' parses to 1234.50, and "-7.5" parses to a negative
                                        ' amount.
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayMercaderias(nIndice), Convert.ToDecimal(cValor, objNumberFormatInfoSub), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayMercaderias(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        baSub = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            baSub = True
                                        End If
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayMercaderias(nIndice), baSub, Nothing)
                                    Case Else
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayMercaderias(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    'CONTINGENCIAS
                    Case "arrayContingencias".ToUpper, "Contingencias".ToUpper, "arrayContingencia".ToUpper, "Contingencia".ToUpper
                        ' Contingencies follow the same rules as goods: ITEMCANTIDAD first,
                        ' zero-based nIndice, and a count of zero clears the list.
                        If xrcRemitoImporte.arrayContingencias Is Nothing Then
                            ' Contingencies live on the same xrcRemitoImporte as the goods.
                            ' LIMPIAR clears both lists together, while ITEMCANTIDAD for one list
                            ' leaves the other untouched.
                            ReDim xrcRemitoImporte.arrayContingencias(0)
                        End If

                        Select Case cSubPropiedad
                            Case "ITEMCANTIDAD"
                                If CType(cValor, Integer) = 0 Then
                                    xrcRemitoImporte.arrayContingencias = Nothing
                                Else
                                    ReDim xrcRemitoImporte.arrayContingencias(CInt(cValor) - 1)
                                    For xx = 0 To CInt(cValor) - 1
                                        xrcRemitoImporte.arrayContingencias(xx) = New rcAFIPTest.ContingenciaType()
                                    Next
                                End If
                                Exit Function

                            Case Else
                                If Microsoft.VisualBasic.Right(cSubPropiedad, 2).ToUpper = "NO" And _
                                   (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubPropiedad = cSubPropiedad.Trim
                                    cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' The second segment picks the ContingenciaType field.
                                ' "CONTINGENCIA.XNO" with "0" sets Xspecified on contingency
                                ' nIndice to True.
                                objPropertyInfoSub = GetType(rcAFIPTest.ContingenciaType).GetProperty(cSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case objPropertyInfoSub.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayContingencias(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayContingencias(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayContingencias(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        objNumberFormatInfoSub = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayContingencias(nIndice), Convert.ToDecimal(cValor, objNumberFormatInfoSub), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayContingencias(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        baSub = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            baSub = True
                                        End If
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayContingencias(nIndice), baSub, Nothing)
                                    Case Else
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.arrayContingencias(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' EM and MI match in any case. Any other value is taken as the numeric enum
                    ' value.
                    Case "tiporeceptor".ToUpper
                        Select Case cValor.ToUpper
                            Case "EM"
                                xrcRemitoImporte.tipoReceptor = rcAFIPTest.TipoReceptorSimpleType.EM
                            Case "MI"
                                xrcRemitoImporte.tipoReceptor = rcAFIPTest.TipoReceptorSimpleType.MI
                            Case Else
                                ' The number is stored without checking that it names a member.
                                ' "7" is kept as 7 even if no member has that value.
                                xrcRemitoImporte.tipoReceptor = CInt(cValor)
                        End Select

                    ' Setting the code does not change codDomDestinoSpecified. That flag is set
                    ' only through coddomdestinoNo.
                    Case "coddomdestino".ToUpper
                        ' CInt rounds fractional text to even, so "12.5" stores 12 and "0012"
                        ' stores 12. Text outside the Integer range throws OverflowException and
                        ' ends as error 199.
                        xrcRemitoImporte.codDomDestino = CInt(cValor)

                    ' Like the other dedicated names, this is matched on the first segment only,
                    ' so nIndice and any further segments play no part.
                    Case "tipomovimiento".ToUpper

                        ' Unlike tiporeceptor, the value is not upper-cased here. Lower-case "env"
                        ' misses ENV, falls through to CInt, and ends as error 199.
                        Select Case cValor.ToString
                            ' cValor.ToString returns the same string, so this comparison is exact
                            ' and case-sensitive.
                            Case "ENV"
                                xrcRemitoImporte.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.ENV
                            Case "PLA"
                                xrcRemitoImporte.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.PLA
                            Case "RED"
                                xrcRemitoImporte.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.RED
                            Case "REP"
                                xrcRemitoImporte.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.REP
                            Case Else
                                xrcRemitoImporte.tipoMovimiento = CInt(cValor)
                        End Select

                    ' This key is matched here, before the generic NO rule in Case Else, and it
                    ' also accepts X as true. A true value clears codDomDestinoSpecified, and any
                    ' other value sets it.
                    Case "coddomdestinoNo".ToUpper
                        ' An empty value is not in the true list, so it sets
                        ' codDomDestinoSpecified to True. Because only the first segment is
                        ' compared, "CODDOMDESTINONO.ANYTHING" lands here too.
                        If cValor.ToUpper = "VERDADERO" Or _
                            cValor.ToUpper = "X" Or _
                            cValor.ToUpper = "V" Or _
                            cValor.ToUpper = "T" Or _
                            cValor.ToUpper = "1" Then

                            xrcRemitoImporte.codDomDestinoSpecified = False
                        Else
                            xrcRemitoImporte.codDomDestinoSpecified = True
                        End If


                    'VIAJE
                    Case "viaje".ToUpper
                        ' viaje and vehiculo are created on first use, so their fields can be sent
                        ' in any order. Only LIMPIAR removes them again.
                        If xrcRemitoImporte.viaje Is Nothing Then
                            ' The trip object is created before the sub-property is examined. A
                            ' key of just "VIAJE" still leaves an empty trip attached, even though
                            ' its empty field name then ends as error 199.
                            xrcRemitoImporte.viaje = New rcAFIPTest.ViajeType()
                        End If
                        Select Case cSubPropiedad
                            Case "vehiculo".ToUpper
                                ' vehiculo is created only when the second segment is VEHICULO.
                                ' Trip fields sent under any other segment never create it.
                                If xrcRemitoImporte.viaje.vehiculo Is Nothing Then
                                    xrcRemitoImporte.viaje.vehiculo = New rcAFIPTest.VehiculoType
                                End If

                                ' This Select has only Case Else, so every third segment goes to
                                ' reflection on VehiculoType.
                                Select Case cSubSubPropiedad
                                    Case Else
                                        ' The rewrite works on the third segment here.
                                        ' "VIAJE.VEHICULO.XNO" with "0" sets Xspecified on the
                                        ' vehicle to True.
                                        If Microsoft.VisualBasic.Right(cSubSubPropiedad, 2).ToUpper = "NO" And _
                                           (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubSubPropiedad = cSubSubPropiedad.Trim
                                            cSubSubPropiedad = cSubSubPropiedad.Substring(0, cSubSubPropiedad.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' With "VIAJE.VEHICULO" and no third segment, the name is
                                        ' empty and GetProperty returns Nothing, so the call ends
                                        ' as error 199. The vehicle created above stays attached.
                                        objPropertyInfoSubSub = GetType(rcAFIPTest.VehiculoType).GetProperty(cSubSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case objPropertyInfoSubSub.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                objPropertyInfoSubSub.SetValue(xrcRemitoImporte.viaje.vehiculo, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                objPropertyInfoSubSub.SetValue(xrcRemitoImporte.viaje.vehiculo, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                objPropertyInfoSubSub.SetValue(xrcRemitoImporte.viaje.vehiculo, CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                objNumberFormatInfoSubSub = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                objPropertyInfoSubSub.SetValue(xrcRemitoImporte.viaje.vehiculo, Convert.ToDecimal(cValor, objNumberFormatInfoSubSub), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                objPropertyInfoSubSub.SetValue(xrcRemitoImporte.viaje.vehiculo, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                baSubSub = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    baSubSub = True
                                                End If
                                                objPropertyInfoSubSub.SetValue(xrcRemitoImporte.viaje.vehiculo, baSubSub, Nothing)
                                            Case Else
                                                objPropertyInfoSubSub.SetValue(xrcRemitoImporte.viaje.vehiculo, cValor, Nothing)
                                        End Select
                                End Select

                            Case Else
                                ' Any second segment other than VEHICULO names a field of
                                ' ViajeType itself, and the same NO rewrite and type conversions
                                ' apply.
                                If Microsoft.VisualBasic.Right(cSubPropiedad, 2).ToUpper = "NO" And _
                                   (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    ' A trip field name ending in NO, such as in "VIAJE.XNO",
                                    ' becomes Xspecified on ViajeType. A third segment after it is
                                    ' ignored.
                                    cSubPropiedad = cSubPropiedad.Trim
                                    cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' The target is the single trip object, not an array item, so
                                ' nIndice appears only in the error message.
                                objPropertyInfoSub = GetType(rcAFIPTest.ViajeType).GetProperty(cSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case objPropertyInfoSub.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.viaje, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.viaje, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.viaje, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        objNumberFormatInfoSub = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.viaje, Convert.ToDecimal(cValor, objNumberFormatInfoSub), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.viaje, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        baSub = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            baSub = True
                                        End If
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.viaje, baSub, Nothing)
                                    Case Else
                                        objPropertyInfoSub.SetValue(xrcRemitoImporte.viaje, cValor, Nothing)
                                End Select
                        End Select

                    Case Else
                        ' A one-segment key sets a field of RemitoImporteType directly. For a
                        ' dotted key reaching this point, only the first segment is looked up and
                        ' the rest is ignored.
                        If Microsoft.VisualBasic.Right(cPropiedad, 2).ToUpper = "NO" And _
                           (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' The first segment itself is rewritten here, so the error message
                            ' after a failure shows the rewritten name. "XNO" with "F" looks up
                            ' Xspecified on RemitoImporteType and sets it to True.
                            cPropiedad = cPropiedad.Trim
                            cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        ' The group names and the dedicated names are matched earlier, so only
                        ' other top-level names reach this lookup. "TIPORECEPTOR" never gets here.
                        objPropertyInfo = GetType(rcAFIPTest.RemitoImporteType).GetProperty(cPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                        Select Case objPropertyInfo.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                objPropertyInfo.SetValue(xrcRemitoImporte, CType(cValor, Long), Nothing)
                            Case "SYSTEM.INT32"
                                objPropertyInfo.SetValue(xrcRemitoImporte, CType(cValor, Integer), Nothing)
                            Case "SYSTEM.INT16"
                                objPropertyInfo.SetValue(xrcRemitoImporte, CType(cValor, Short), Nothing)
                            Case "SYSTEM.DECIMAL"
                                objNumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                objPropertyInfo.SetValue(xrcRemitoImporte, Convert.ToDecimal(cValor, objNumberFormatInfo), Nothing)
                            Case "SYSTEM.DATETIME"
                                objPropertyInfo.SetValue(xrcRemitoImporte, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                ba = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    ba = True
                                End If
                                objPropertyInfo.SetValue(xrcRemitoImporte, ba, Nothing)
                            Case Else
                                objPropertyInfo.SetValue(xrcRemitoImporte, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' The Catch covers every failure above. Anything changed before the exception
                ' stays in place, such as a created viaje or a resized array. The message joins
                ' the segments with no separator and then the index, after any NO rewrite. Key
                ' "A.XNO" at index 0 ends in "error propiedadAXspecified0".
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cSubPropiedad & cSubSubPropiedad & cSubSubSubPropiedad & nIndice.ToString
                ' False is the only failure signal returned. This method clears the code and
                ' message only in LIMPIAR, so they stay set through later successful calls.
                rcCargarPropiedadImporte = False
            End Try
        Else
            'PRODUCCION

            Try
                ' The production branch repeats the test branch with rcAFIP types. The same rules
                ' apply for ordering, indexes, value formats and the NO rewrite.
                Select Case cPropiedad
                    ' Nothing is copied from the test objects. Building a production request means
                    ' sending the same keys again while Modo is anything other than Test.
                    Case "registrarrecepcionmercaderia".ToUpper
                        ' The rebuilt array has one Nothing slot here as well, so ITEMCANTIDAD
                        ' must be sent before item fields.
                        If xrcRealRegistrarRecepcionMercaderia Is Nothing Then
                            xrcRealRegistrarRecepcionMercaderia = New rcAFIP.RecepcionMercaderiaType(0) {}
                        End If

                        Select Case cSubPropiedad
                            ' The count rule matches the test branch. "0" drops the array, and a
                            ' positive count creates that many rcAFIP.RecepcionMercaderiaType
                            ' items.
                            Case "ITEMCANTIDAD"
                                If CType(cValor, Integer) = 0 Then
                                    xrcRealRegistrarRecepcionMercaderia = Nothing
                                Else
                                    ' Without Preserve, earlier items are discarded, as in the
                                    ' test branch.
                                    ReDim xrcRealRegistrarRecepcionMercaderia(CInt(cValor) - 1)
                                    For xx = 0 To CInt(cValor) - 1
                                        xrcRealRegistrarRecepcionMercaderia(xx) = New rcAFIP.RecepcionMercaderiaType()
                                    Next
                                End If
                                Exit Function
                            Case Else
                                If Microsoft.VisualBasic.Right(cSubPropiedad, 2).ToUpper = "NO" And _
                                   (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubPropiedad = cSubPropiedad.Trim
                                    cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' An unknown name returns Nothing and ends as error 199 through
                                ' the Catch.
                                objPropertyInfo = GetType(rcAFIP.RecepcionMercaderiaType).GetProperty(cSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case objPropertyInfo.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        ' nIndice addresses the production array, whose length
                                        ' comes only from an ITEMCANTIDAD sent in this branch. A
                                        ' count sent in Test mode has no effect here.
                                        objPropertyInfo.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        objPropertyInfo.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        objPropertyInfo.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        objNumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        objPropertyInfo.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), Convert.ToDecimal(cValor, objNumberFormatInfo), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        objPropertyInfo.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        ba = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            ba = True
                                        End If
                                        objPropertyInfo.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), ba, Nothing)
                                    Case Else
                                        objPropertyInfo.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    Case "autorizarremito".ToUpper
                        ' The zero value is stored before the value is checked here as well. A
                        ' rejected value still replaces an earlier A or D.
                        xrcRealAutorizarRemito = New rcAFIP.AutorizacionSimpleType
                        Select Case cValor.ToUpper
                            Case "A"
                                xrcRealAutorizarRemito = rcAFIP.AutorizacionSimpleType.A
                            Case "D"
                                xrcRealAutorizarRemito = rcAFIP.AutorizacionSimpleType.D
                            Case Else
                                xrcRealAutorizarRemito = CInt(cValor)
                        End Select

                    'MERCADERIA

                    Case "arrayMercaderia".ToUpper, "mercaderia".ToUpper, "arrayMercaderias".ToUpper, "mercaderias".ToUpper
                        ' Goods sent before ITEMCANTIDAD fail on the Nothing slot, as in the test
                        ' branch.
                        If xrcRealRemitoImporte.arrayMercaderias Is Nothing Then
                            ' xrcRealRemitoImporte is also created only by LIMPIAR in this method.
                            ' Without it, the array access throws and the call ends as error 199.
                            ReDim xrcRealRemitoImporte.arrayMercaderias(0)
                        End If

                        Select Case cSubPropiedad
                            Case "ITEMCANTIDAD"
                                If CType(cValor, Integer) = 0 Then
                                    xrcRealRemitoImporte.arrayMercaderias = Nothing
                                Else
                                    ' With "1" the array gets a single item at index 0, so every
                                    ' goods field must then be sent with nIndice 0.
                                    ReDim xrcRealRemitoImporte.arrayMercaderias(CInt(cValor) - 1)
                                    For xx = 0 To CInt(cValor) - 1
                                        xrcRealRemitoImporte.arrayMercaderias(xx) = New rcAFIP.MercaderiaType()
                                    Next
                                End If
                                Exit Function

                            Case Else
                                If Microsoft.VisualBasic.Right(cSubPropiedad, 2).ToUpper = "NO" And _
                                   (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubPropiedad = cSubPropiedad.Trim
                                    cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' The lookup runs against rcAFIP.MercaderiaType, not the test
                                ' type, so each branch accepts only the names its own type
                                ' declares.
                                objPropertyInfoSub = GetType(rcAFIP.MercaderiaType).GetProperty(cSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case objPropertyInfoSub.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayMercaderias(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayMercaderias(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayMercaderias(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        objNumberFormatInfoSub = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayMercaderias(nIndice), Convert.ToDecimal(cValor, objNumberFormatInfoSub), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayMercaderias(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        baSub = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            baSub = True
                                        End If
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayMercaderias(nIndice), baSub, Nothing)
                                    Case Else
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayMercaderias(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    'CONTINGENCIAS

                    Case "arrayContingencias".ToUpper, "Contingencias".ToUpper, "arrayContingencia".ToUpper, "Contingencia".ToUpper
                        ' Contingencies need ITEMCANTIDAD first, and a count of zero sets the list
                        ' to Nothing.
                        If xrcRealRemitoImporte.arrayContingencias Is Nothing Then
                            ReDim xrcRealRemitoImporte.arrayContingencias(0)
                        End If

                        Select Case cSubPropiedad
                            Case "ITEMCANTIDAD"
                                If CType(cValor, Integer) = 0 Then
                                    xrcRealRemitoImporte.arrayContingencias = Nothing
                                Else
                                    ReDim xrcRealRemitoImporte.arrayContingencias(CInt(cValor) - 1)
                                    For xx = 0 To CInt(cValor) - 1
                                        xrcRealRemitoImporte.arrayContingencias(xx) = New rcAFIP.ContingenciaType()
                                    Next
                                End If
                                Exit Function

                            Case Else
                                If Microsoft.VisualBasic.Right(cSubPropiedad, 2).ToUpper = "NO" And _
                                   (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubPropiedad = cSubPropiedad.Trim
                                    cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Production contingency fields get the same six-type conversion.
                                ' A boolean-like value on a name ending in NO goes to the matching
                                ' specified flag first.
                                objPropertyInfoSub = GetType(rcAFIP.ContingenciaType).GetProperty(cSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case objPropertyInfoSub.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayContingencias(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayContingencias(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayContingencias(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        objNumberFormatInfoSub = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayContingencias(nIndice), Convert.ToDecimal(cValor, objNumberFormatInfoSub), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayContingencias(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        baSub = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            baSub = True
                                        End If
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayContingencias(nIndice), baSub, Nothing)
                                    Case Else
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.arrayContingencias(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    Case "tiporeceptor".ToUpper
                        ' Values other than EM or MI are taken as the numeric enum value, and
                        ' non-numeric ones end as error 199.
                        Select Case cValor.ToUpper
                            Case "EM"
                                xrcRealRemitoImporte.tipoReceptor = rcAFIP.TipoReceptorSimpleType.EM
                            Case "MI"
                                xrcRealRemitoImporte.tipoReceptor = rcAFIP.TipoReceptorSimpleType.MI
                            Case Else
                                xrcRealRemitoImporte.tipoReceptor = CInt(cValor)
                        End Select

                    Case "coddomdestino".ToUpper
                        ' The code is stored through CInt, so "0012" stores 12 and a non-numeric
                        ' value ends as error 199. codDomDestinoSpecified keeps whatever value it
                        ' had.
                        xrcRealRemitoImporte.codDomDestino = CInt(cValor)

                    Case "tipomovimiento".ToUpper

                        ' The value is compared as given, so the movement codes must arrive in
                        ' upper case.
                        Select Case cValor.ToString
                            Case "ENV"
                                xrcRealRemitoImporte.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.ENV
                            Case "PLA"
                                xrcRealRemitoImporte.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.PLA
                            Case "RED"
                                xrcRealRemitoImporte.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.RED
                            Case "REP"
                                xrcRealRemitoImporte.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.REP
                            Case Else
                                ' A number is accepted in place of a code and stored as the enum's
                                ' underlying value, with no check that a member has it.
                                xrcRealRemitoImporte.tipoMovimiento = CInt(cValor)
                        End Select

                    ' True values, including X, clear the flag, and every other value sets it.
                    Case "coddomdestinoNo".ToUpper
                        ' The true list here is VERDADERO, X, V, T and 1. FALSO, F and 0 set the
                        ' flag True, and so does any other text.
                        If cValor.ToUpper = "VERDADERO" Or _
                            cValor.ToUpper = "X" Or _
                            cValor.ToUpper = "V" Or _
                            cValor.ToUpper = "T" Or _
                            cValor.ToUpper = "1" Then

                            xrcRealRemitoImporte.codDomDestinoSpecified = False
                        Else
                            xrcRealRemitoImporte.codDomDestinoSpecified = True
                        End If

                    'VIAJE
                    Case "viaje".ToUpper
                        ' viaje and vehiculo are created on first use and stay until LIMPIAR.
                        If xrcRealRemitoImporte.viaje Is Nothing Then
                            xrcRealRemitoImporte.viaje = New rcAFIP.ViajeType()
                        End If
                        Select Case cSubPropiedad
                            Case "vehiculo".ToUpper
                                ' The production vehicle is created by the first VIAJE.VEHICULO
                                ' key sent in production mode, apart from any test vehicle.
                                If xrcRealRemitoImporte.viaje.vehiculo Is Nothing Then
                                    xrcRealRemitoImporte.viaje.vehiculo = New rcAFIP.VehiculoType
                                End If

                                Select Case cSubSubPropiedad
                                    Case Else
                                        If Microsoft.VisualBasic.Right(cSubSubPropiedad, 2).ToUpper = "NO" And _
                                           (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubSubPropiedad = cSubSubPropiedad.Trim
                                            cSubSubPropiedad = cSubSubPropiedad.Substring(0, cSubSubPropiedad.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Every vehicle field goes through reflection, and a
                                        ' fourth segment is ignored.
                                        objPropertyInfoSubSub = GetType(rcAFIP.VehiculoType).GetProperty(cSubSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case objPropertyInfoSubSub.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                objPropertyInfoSubSub.SetValue(xrcRealRemitoImporte.viaje.vehiculo, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                objPropertyInfoSubSub.SetValue(xrcRealRemitoImporte.viaje.vehiculo, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                objPropertyInfoSubSub.SetValue(xrcRealRemitoImporte.viaje.vehiculo, CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                objNumberFormatInfoSubSub = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                objPropertyInfoSubSub.SetValue(xrcRealRemitoImporte.viaje.vehiculo, Convert.ToDecimal(cValor, objNumberFormatInfoSubSub), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                objPropertyInfoSubSub.SetValue(xrcRealRemitoImporte.viaje.vehiculo, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                baSubSub = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    baSubSub = True
                                                End If
                                                objPropertyInfoSubSub.SetValue(xrcRealRemitoImporte.viaje.vehiculo, baSubSub, Nothing)
                                            Case Else
                                                objPropertyInfoSubSub.SetValue(xrcRealRemitoImporte.viaje.vehiculo, cValor, Nothing)
                                        End Select
                                End Select

                            Case Else
                                ' Trip fields other than the vehicle are set on
                                ' xrcRealRemitoImporte.viaje itself, and nIndice is ignored.
                                If Microsoft.VisualBasic.Right(cSubPropiedad, 2).ToUpper = "NO" And _
                                   (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubPropiedad = cSubPropiedad.Trim
                                    cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                objPropertyInfoSub = GetType(rcAFIP.ViajeType).GetProperty(cSubPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case objPropertyInfoSub.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.viaje, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.viaje, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.viaje, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        objNumberFormatInfoSub = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.viaje, Convert.ToDecimal(cValor, objNumberFormatInfoSub), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.viaje, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        baSub = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            baSub = True
                                        End If
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.viaje, baSub, Nothing)
                                    Case Else
                                        objPropertyInfoSub.SetValue(xrcRealRemitoImporte.viaje, cValor, Nothing)
                                End Select
                        End Select

                    Case Else
                        If Microsoft.VisualBasic.Right(cPropiedad, 2).ToUpper = "NO" And _
                           (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' The top-level rewrite matches the test branch. "XNO" with
                            ' "VERDADERO" looks up Xspecified on rcAFIP.RemitoImporteType and sets
                            ' it to False.
                            cPropiedad = cPropiedad.Trim
                            cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        ' Conversion here follows the same six-type rule, and any other type given
                        ' a string ends as error 199.
                        objPropertyInfo = GetType(rcAFIP.RemitoImporteType).GetProperty(cPropiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                        Select Case objPropertyInfo.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                objPropertyInfo.SetValue(xrcRealRemitoImporte, CType(cValor, Long), Nothing)
                            Case "SYSTEM.INT32"
                                objPropertyInfo.SetValue(xrcRealRemitoImporte, CType(cValor, Integer), Nothing)
                            Case "SYSTEM.INT16"
                                objPropertyInfo.SetValue(xrcRealRemitoImporte, CType(cValor, Short), Nothing)
                            Case "SYSTEM.DECIMAL"
                                objNumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                objPropertyInfo.SetValue(xrcRealRemitoImporte, Convert.ToDecimal(cValor, objNumberFormatInfo), Nothing)
                            Case "SYSTEM.DATETIME"
                                ' An eight-digit value with a month above 12, or a day past the
                                ' end of its month, makes ParseExact throw, and the call ends as
                                ' error 199.
                                objPropertyInfo.SetValue(xrcRealRemitoImporte, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                ba = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    ba = True
                                End If
                                objPropertyInfo.SetValue(xrcRealRemitoImporte, ba, Nothing)
                            Case Else
                                objPropertyInfo.SetValue(xrcRealRemitoImporte, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' Changes made before the exception are kept. The message format matches the test
                ' branch.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cSubPropiedad & cSubSubPropiedad & cSubSubSubPropiedad & nIndice.ToString
                ' The caller sees only False. The failing segments and the index are kept in
                ' strUltimoMensajeError.
                rcCargarPropiedadImporte = False
            End Try
        End If

    End Function

#End Region

End Class
