Option Strict Off
Option Explicit On

Imports System
Imports System.Web
Imports System.Text
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports Microsoft.VisualBasic
Imports System.Security.Cryptography.X509Certificates
Imports WSAFIPFE.clases

Partial Public Class Factura


    ''' <summary>
    ''' Sets one value on the pending poultry settlement request, named by a dotted path such as
    ''' "DTE.ITEMCANTIDAD" or "DATOSLIQUIDACION.GRANJA.&lt;property&gt;". The path is upper-cased
    ''' and split at its first four dots into section, subsection, base type and property. Only the
    ''' first three segments decide what is set; the fourth appears only in the error text. Which
    ''' request is filled depends on Modo at the moment of each call: the lspAFIPTest request in
    ''' test mode, the lspAFIP request otherwise. Modo must therefore stay the same from LIMPIAR
    ''' until the request is sent. Returns False and records error 199 when any step throws. A
    ''' Nothing cTexto throws straight to the caller, because it is read before the Try.
    ''' </summary>
    Public Function lspCargarPropiedadAvicola(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean
        ' LIMPIAR is compared before the path is trimmed. " LIMPIAR" therefore resets nothing and
        ' goes through the request-property lookup instead, failing with error 199 unless the
        ' request has a property of that name. The reset rebuilds both the test and the production
        ' request whatever Modo is. It is the only place the last error number and message are
        ' cleared.
        If cTexto.ToUpper = "LIMPIAR" Then
            ' A later successful call never clears these. After a failure, the error stays
            ' readable until the next LIMPIAR, even if every following call returns True.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' Replacing the request objects drops every list, item and value set since the last
            ' reset in one step. Each section below then finds its container Nothing again and
            ' re-creates it on the first path that reaches it, so the next request starts with
            ' only what is sent after this call.
            xlspGenerarLiquidacionAvicola = New lspAFIPTest.GenerarLiquidacionAvicolaSolicitud()
            xlspGenerarLiquidacionRealAvicola = New lspAFIP.GenerarLiquidacionAvicolaSolicitud()
            ' The reset reads none of cValor, nIndice or nSubIndice and returns before any
            ' splitting, so "limpiar" in any letter case resets. "LIMPIAR.X" does not reset: it is
            ' split into section LIMPIAR and subsection X, falls to the outer Case Else, and is
            ' looked up as a request property named LIMPIAR.
            Return True
        End If
        ' The segments start empty, so a path with fewer than four parts leaves the later ones as
        ' empty strings. An empty name that reaches a GetProperty call finds no property, and the
        ' PropertyType read that follows ends the call as error 199.
        Dim cSeccion As String = ""
        Dim cSubSeccion As String = ""
        Dim cTipoBase As String = ""
        Dim cPropiedad As String = ""
        Dim cPropiedadTipo As String = ""
        ' Resultado is set True before the Try, and only the two Catch blocks set it False. Any
        ' path that finishes without an exception therefore reports success. That includes the
        ' TIPOIVANULO fallback, which stores NG for a value it did not recognise, and the TIPODTE
        ' fallback, which stores any number as the enum value.
        Dim Resultado As Boolean

        ' Everything after this works in upper case. Case labels are written as "x".ToUpper or as
        ' upper-case literals, and every GetProperty call passes IgnoreCase so the upper-cased
        ' name still finds the mixed-case proxy property.
        cTexto = cTexto.Trim.ToUpper
        cPropiedadTipo = ""
        Resultado = True
        ' Each of the four blocks below peels one segment off the front of the path. For
        ' "DATOSLIQUIDACION.CONDICIONVENTA.ITEMCANTIDAD" this yields section DATOSLIQUIDACION,
        ' subsection CONDICIONVENTA, base type ITEMCANTIDAD and an empty property. A missing
        ' segment becomes an empty string. Only the whole path was trimmed, so a space next to a
        ' dot stays inside its segment and keeps it from matching any label or property name.
        Dim i As Integer = cTexto.IndexOf(".")
        ' IndexOf gives -1 when there is no dot, and then the whole remainder becomes this
        ' segment. A trailing dot, as in "DTE.", gives section DTE and an empty subsection. The
        ' DTE branch then creates its placeholder list and fails the empty-name lookup with error
        ' 199.
        If i >= 0 Then
            cSeccion = cTexto.Substring(0, i)
            ' Substring(i + 1) drops the dot itself. Two dots in a row, as in "DTE..X", give an
            ' empty subsection and push X into the base type. The DTE lookup then searches an
            ' empty name and fails, and X is never used.
            cTexto = cTexto.Substring(i + 1)
        Else
            ' A one-segment path lands here and empties cTexto, so the three later blocks also
            ' take their Else and give empty segments. Such a path can match only a section label
            ' or the outer Case Else, which treats the whole text as a property of the request
            ' itself.
            cSeccion = cTexto
            cTexto = ""
        End If
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            ' For "ITEMDETALLELIQUIDACION.LIQUIDACIONCOMPRAASOCIADA.ITEMCANTIDAD" this step takes
            ' LIQUIDACIONCOMPRAASOCIADA as the subsection and leaves ITEMCANTIDAD in cTexto for
            ' the base type.
            cSubSeccion = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cSubSeccion = cTexto
            cTexto = ""
        End If
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            ' The base type is read only under CONDICIONVENTA, GRANJA and the compra asociada
            ' list. Everywhere else it is parsed and then ignored, so "DTE.<property>.EXTRA" sets
            ' the same property as "DTE.<property>", though EXTRA still appears in any error text
            ' built for that call.
            cTipoBase = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cTipoBase = cTexto
            cTexto = ""
        End If
        ' Whatever follows a fourth dot is left in cTexto and has no effect on which property is
        ' set.
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cPropiedad = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If
        ' The two branches mirror each other over the lspAFIPTest and lspAFIP proxy types. A new
        ' section, alias or converted type has to be added to both, or the two modes will accept
        ' different paths.
        If Modo = modoFiscal.Test Then
            ' The path splitting above sits outside this Try, but it cannot throw for a
            ' non-Nothing text. Each Substring there uses an index that IndexOf found in the same
            ' string, so it always stays within bounds.
            Try


                ' A section not listed below falls to Case Else and is taken as the name of a
                ' property on the request itself.
                Select Case cSeccion
                    ' DATOSLIQUIDACION is the only section with two levels below the request. The
                    ' conditions list and the farm object sit inside datosLiquidacion, and any
                    ' other subsection is a plain property of datosLiquidacion itself.
                    Case "datosliquidacion".ToUpper
                        ' Containers are created on demand. Any path under a section brings that
                        ' section into the request, even when the value then fails to convert.
                        If xlspGenerarLiquidacionAvicola.datosLiquidacion Is Nothing Then
                            xlspGenerarLiquidacionAvicola.datosLiquidacion = New lspAFIPTest.DatosLiquidacionAvicolaSolicitud()
                        End If
                        ' Once created, datosLiquidacion is kept until LIMPIAR. The subsection
                        ' picks the conditions list, the farm or a direct property. Calls under
                        ' one of them leave what the other two have stored untouched, so the three
                        ' can be filled in any order relative to each other.
                        Select Case cSubSeccion
                            Case "condicionventa".ToUpper
                                If xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta Is Nothing Then
                                    ' A missing list becomes a one-slot array whose only slot is
                                    ' Nothing. Setting an item property before ITEMCANTIDAD
                                    ' therefore fails with a null reference and ends as error 199,
                                    ' so the count must be sent first. This also runs after
                                    ' ITEMCANTIDAD 0 has cleared the list. Any later call on the
                                    ' same list then brings back a one-slot array instead of
                                    ' Nothing.
                                    Dim nTemp(0) As lspAFIPTest.CondicionVentaSolicitud
                                    ' The placeholder is stored before the count is read. Even
                                    ' "DATOSLIQUIDACION.CONDICIONVENTA.ITEMCANTIDAD" with a
                                    ' non-numeric count therefore leaves this one-slot list in the
                                    ' request when the call fails.
                                    xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta = nTemp
                                End If
                                ' Under CONDICIONVENTA the third segment is either ITEMCANTIDAD or
                                ' a condition property, as in
                                ' "DATOSLIQUIDACION.CONDICIONVENTA.<property>", with nIndice
                                ' picking the condition. The fourth segment, if any, is not read
                                ' here.
                                Select Case cTipoBase
                                    ' Rebuilds the list with fresh, empty items. Resending a count
                                    ' discards every value already set on that list, so counts go
                                    ' before item values, never after. "0" leaves the list
                                    ' Nothing. A count that is not numeric makes CInt throw and
                                    ' ends as error 199.
                                    Case "ITEMCANTIDAD"
                                        ' A negative count passes this test. The array declaration
                                        ' below then throws, because "-1" asks for an upper bound
                                        ' of -2. The exception comes before the assignment, so the
                                        ' list already in place is kept and the call ends as error
                                        ' 199.
                                        If CInt(cValor) = 0 Then
                                            ' Removal uses Nothing, not an empty array. A zero
                                            ' count therefore never leaves an empty list in the
                                            ' request: the list is simply absent until another
                                            ' call on this subsection brings back a placeholder.
                                            xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta = Nothing
                                        Else
                                            ' VB array bounds are upper indexes, so a count of 3
                                            ' declares (2) and gives slots 0, 1 and 2.
                                            Dim aItems(CInt(cValor) - 1) As lspAFIPTest.CondicionVentaSolicitud
                                            xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta = aItems
                                            ' Each slot gets its own new instance, so items filled
                                            ' by index never share state.
                                            For j As Integer = 0 To CInt(cValor) - 1
                                                xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta(j) = New lspAFIPTest.CondicionVentaSolicitud()
                                            Next
                                        End If
                                    Case Else
                                        ' A name ending in NO with a yes/no value is treated as a
                                        ' "not sent" switch. The NO is cut off, "specified" is
                                        ' appended, and the value is inverted. For example, "xNO"
                                        ' with "1" becomes "xSPECIFIED" set from "F", which the
                                        ' Boolean case below turns into False; "xNO" with "0" sets
                                        ' it True. In XmlSerializer proxies, a Boolean
                                        ' <name>Specified property decides whether the optional
                                        ' value-type element <name> is written at all. Any name
                                        ' ending in NO that receives 0 or 1 is rewritten here,
                                        ' even when the caller meant it as a number. A value
                                        ' outside the yes/no list leaves the name untouched.
                                        If Right(cTipoBase, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            ' Right has already found NO as the last two
                                            ' characters, so the name has no trailing space. Trim
                                            ' can strip only leading ones, and the Substring below
                                            ' always cuts exactly the NO.
                                            cTipoBase = cTipoBase.Trim
                                            ' The suffix is added in lower case to an upper-case
                                            ' stem, and the lookup ignores case, so the mixed name
                                            ' still matches. A name that is only NO becomes just
                                            ' "specified" and is searched for as it stands.
                                            cTipoBase = cTipoBase.Substring(0, cTipoBase.Length - 2) + "specified"
                                            ' The true spellings VERDADERO, 1, V and T map to "F".
                                            ' The outer test has already limited cValor to seven
                                            ' values, so the Else receives only FALSO, F and 0,
                                            ' and it stores "T".
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        Dim infoPropiedad As System.Reflection.PropertyInfo
                                        ' GetProperty returns Nothing for a name the type does not
                                        ' have. Reading PropertyType on the next line then throws,
                                        ' and the call ends as error 199. This is how an unknown
                                        ' or misspelt name is reported.
                                        infoPropiedad = GetType(lspAFIPTest.CondicionVentaSolicitud).GetProperty(cTipoBase, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The conversion is chosen by the exact type name.
                                        ' Nullable and enum properties have other full names and
                                        ' fall to Case Else. There the raw string is passed, and
                                        ' SetValue rejects it unless the property is a String.
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' nIndice picks the condition. It must be below the
                                                ' count last sent; otherwise the index is out of
                                                ' range and the call ends as error 199.
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta(nIndice), CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                ' CInt and CLng parse with the current culture and
                                                ' round halves to even: "2.5" gives 2 and "3.5"
                                                ' gives 4. A value outside the type's range throws
                                                ' OverflowException and ends as error 199.
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta(nIndice), CInt(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                ' Decimals are parsed with the en-US number format,
                                                ' so the decimal separator is always a period
                                                ' whatever the server culture: "1234.50" gives
                                                ' 1234.50. A comma is read as a group separator, so
                                                ' "1234,50" gives 123450 rather than failing.
                                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                ' The False argument builds the en-US culture
                                                ' without the machine user's overrides, so the
                                                ' separators are the standard en-US ones on every
                                                ' server. A new CultureInfo is created for each
                                                ' decimal value converted, and nothing is cached
                                                ' between calls.
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                            Case "SYSTEM.DATETIME"

                                                ' Dates must be exactly eight digits, year then
                                                ' month then day. Separators or a time part make the
                                                ' parse throw and give error 199.
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                ' Only VERDADERO, V, T and 1 (letters in any case)
                                                ' count as true. FALSO, F, 0 and every other text,
                                                ' including "TRUE", give False without an error.
                                                Dim lValor As Boolean = False
                                                ' A value that came through the NO rewrite is always
                                                ' "T" or "F" at this point. The Specified flag
                                                ' therefore gets exactly the inverted value the
                                                ' rewrite chose.
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lValor = True
                                                End If
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta(nIndice), lValor, Nothing)
                                            ' Strings are stored exactly as received, with no
                                            ' trimming or length check.
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.condicionVenta(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' The farm is a single object, so nIndice is ignored here and the
                            ' property name comes from the third segment, as in
                            ' "DATOSLIQUIDACION.GRANJA.<property>".
                            Case "granja".ToUpper
                                ' The farm object is created on the first GRANJA path and kept
                                ' across calls. Its properties can be sent in any order and
                                ' accumulate, and no count is needed before them.
                                If xlspGenerarLiquidacionAvicola.datosLiquidacion.granja Is Nothing Then
                                    xlspGenerarLiquidacionAvicola.datosLiquidacion.granja = New lspAFIPTest.DatosGranjaAvicola()
                                End If
                                ' CODLOCALIDADDESTINO and CODPROVINCIADESTINO also end in NO.
                                ' Without this exclusion, a code of 0 or 1 would be rewritten to
                                ' CODLOCALIDADDESTIspecified or CODPROVINCIADESTIspecified, and
                                ' the lookup would fail. Only these two names are exempt, and only
                                ' in this farm block and the datosLiquidacion fallback below.
                                If Right(cTipoBase, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") AndAlso (Not cTipoBase.ToUpper = "codLocalidadDestino".ToUpper And Not cTipoBase.ToUpper = "codProvinciaDestino".ToUpper) Then
                                    cTipoBase = cTipoBase.Trim
                                    cTipoBase = cTipoBase.Substring(0, cTipoBase.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' The lookup uses the third segment. "DATOSLIQUIDACION.GRANJA"
                                ' with nothing after it searches an empty name and fails with
                                ' error 199. The farm object created above stays in the request
                                ' anyway.
                                infoPropiedad = GetType(lspAFIPTest.DatosGranjaAvicola).GetProperty(cTipoBase, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The farm converts values for Int64, Int32, Int16, Decimal,
                                ' DateTime and Boolean properties. A property of any other type
                                ' receives cValor as a string.
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.granja, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.granja, CInt(cValor), Nothing)
                                    ' CShort accepts -32768 to 32767, so "40000" throws
                                    ' OverflowException and ends as error 199. Like CInt, it
                                    ' rounds a fraction to the nearest whole number, taking the
                                    ' even one at a half.
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.granja, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.granja, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        ' ParseExact returns a value at midnight with an
                                        ' unspecified DateTimeKind, because the pattern has no
                                        ' time or zone part.
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.granja, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.granja, lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion.granja, cValor, Nothing)
                                End Select
                            ' Any other subsection names a property directly on datosLiquidacion,
                            ' taken from the second segment, as in "DATOSLIQUIDACION.<property>".
                            Case Else
                                ' Same exemption as for the farm. Here it is checked against the
                                ' subsection, because the property name is the second segment.
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") AndAlso (Not cSubSeccion.ToUpper = "codLocalidadDestino".ToUpper And Not cSubSeccion.ToUpper = "codProvinciaDestino".ToUpper) Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' For "DATOSLIQUIDACION.<property>" the second segment is the name
                                ' searched on the datosLiquidacion type. Any third or fourth
                                ' segment plays no part in which property is set.
                                infoPropiedad = GetType(lspAFIPTest.DatosLiquidacionAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion, lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.datosLiquidacion, cValor, Nothing)
                                End Select
                        End Select

                    ' DTE, REMITO, TRIBUTO, GASTO, the bonus and penalty list and
                    ' ITEMDETALLELIQUIDACION share one pattern. ITEMCANTIDAD sizes the list, and
                    ' any other subsection is a property of the item at nIndice.
                    Case "dte".ToUpper
                        ' TIPODTE also indexes dte(nIndice), so without a prior "DTE.ITEMCANTIDAD"
                        ' the placeholder's Nothing slot makes a TIPODTE call fail with error 199,
                        ' just as any other DTE property does.
                        If xlspGenerarLiquidacionAvicola.dte Is Nothing Then
                            Dim nTemp(0) As lspAFIPTest.DTEAvicolaSolicitud
                            xlspGenerarLiquidacionAvicola.dte = nTemp
                        End If
                        Select Case cSubSeccion
                            ' Here the count is read from the second segment, so the path is
                            ' "DTE.ITEMCANTIDAD". Under DATOSLIQUIDACION.CONDICIONVENTA the count
                            ' is the third segment instead.
                            Case "ITEMCANTIDAD"
                                ' With "2" the DTE list becomes two new items at indexes 0 and 1.
                                ' A later count of "3" replaces both with three empty items, so
                                ' index 0 has to be filled again from scratch.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionAvicola.dte = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIPTest.DTEAvicolaSolicitud
                                    xlspGenerarLiquidacionAvicola.dte = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        ' Each DTE is a fresh object. A recount therefore also
                                        ' clears tipoDTE, which is set directly rather than
                                        ' through the reflection path below.
                                        xlspGenerarLiquidacionAvicola.dte(j) = New lspAFIPTest.DTEAvicolaSolicitud()
                                    Next
                                End If
                            ' tipoDTE is an enum, so it is handled here by hand; the generic path
                            ' below would pass the raw string and fail.
                            Case "TIPODTE"
                                ' ToCharArray turns "E" into a one-element array and an empty
                                ' value into an empty one. The empty array matches neither letter
                                ' and reaches CInt in Case Else, which fails on empty text with
                                ' error 199.
                                Dim caracter() As Char
                                caracter = cValor.ToCharArray()
                                ' With Option Strict Off, the character array compares as a whole
                                ' string. Only a value of exactly "E" or "I" matches; lower case
                                ' or surrounding spaces do not.
                                Select Case caracter
                                    Case "E"
                                        ' The enum is written straight onto dte(nIndice), so only
                                        ' the array access checks the index. nIndice 2 on a
                                        ' two-item list throws IndexOutOfRangeException and ends
                                        ' as error 199.
                                        xlspGenerarLiquidacionAvicola.dte(nIndice).tipoDTE = lspAFIPTest.TipoDTEAvicola.E
                                    Case "I"
                                        xlspGenerarLiquidacionAvicola.dte(nIndice).tipoDTE = lspAFIPTest.TipoDTEAvicola.I
                                    Case Else
                                        ' Any other value must be numeric. It is stored as the
                                        ' enum's underlying number without checking that it names
                                        ' a member. Non-numeric text makes CInt throw and ends as
                                        ' error 199.
                                        xlspGenerarLiquidacionAvicola.dte(nIndice).tipoDTE = CInt(cValor)
                                End Select
                            Case Else
                                ' For DTE the property name is the second segment and nIndice
                                ' picks the document, as in "DTE.<property>".
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' The DTE type is searched by the second segment. dte(nIndice) is
                                ' read only inside the SetValue calls below, so an unknown name
                                ' fails before the index is ever checked.
                                infoPropiedad = GetType(lspAFIPTest.DTEAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.dte(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.dte(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.dte(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.dte(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.dte(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.dte(nIndice), cValor, Nothing)
                                End Select
                        End Select
                    ' Send REMITO.ITEMCANTIDAD before any remito property; until then the only
                    ' slot is Nothing.
                    Case "remito".ToUpper
                        If xlspGenerarLiquidacionAvicola.remito Is Nothing Then
                            Dim nTemp(0) As lspAFIPTest.RemitoSolicitud
                            xlspGenerarLiquidacionAvicola.remito = nTemp
                        End If
                        Select Case cSubSeccion
                            ' A count of "3" builds remitos 0, 1 and 2. A later remito property
                            ' call with nIndice 3 then fails on the array bound with error 199.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionAvicola.remito = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIPTest.RemitoSolicitud
                                    xlspGenerarLiquidacionAvicola.remito = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionAvicola.remito(j) = New lspAFIPTest.RemitoSolicitud()
                                    Next
                                End If
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Remito properties are named by the second segment, as in
                                ' "REMITO.<property>", and land on remito(nIndice). The third
                                ' segment is not read.
                                infoPropiedad = GetType(lspAFIPTest.RemitoSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.remito(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.remito(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.remito(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.remito(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.remito(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.remito(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Send TRIBUTO.ITEMCANTIDAD before any tributo property; nIndice must stay
                    ' below that count.
                    Case "tributo".ToUpper
                        If xlspGenerarLiquidacionAvicola.tributo Is Nothing Then
                            Dim nTemp(0) As lspAFIPTest.TributoSolicitud
                            xlspGenerarLiquidacionAvicola.tributo = nTemp
                        End If
                        Select Case cSubSeccion
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionAvicola.tributo = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIPTest.TributoSolicitud
                                    xlspGenerarLiquidacionAvicola.tributo = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionAvicola.tributo(j) = New lspAFIPTest.TributoSolicitud()
                                    Next
                                End If
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Tributo properties are found by the second segment on the
                                ' tributo type. This list also converts Int16 values with CShort.
                                infoPropiedad = GetType(lspAFIPTest.TributoSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.tributo(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.tributo(nIndice), CInt(cValor), Nothing)
                                    ' With CShort, "-5" is stored as -5, while "33000" overflows
                                    ' and ends as error 199.
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.tributo(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' Convert.ToDecimal with this provider accepts a leading
                                        ' sign, surrounding spaces and group commas, but no
                                        ' exponent. "-12.5" works, while "1E2" throws and ends as
                                        ' error 199.
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.tributo(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.tributo(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.tributo(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.tributo(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' The issuer is a single object. The property name is the second segment, and
                    ' nIndice and any third segment are ignored.
                    Case "emisor".ToUpper
                        ' The issuer is created on first use and then filled one property per
                        ' call. With no count and no placeholder, EMISOR paths can arrive in any
                        ' order.
                        If xlspGenerarLiquidacionAvicola.emisor Is Nothing Then
                            xlspGenerarLiquidacionAvicola.emisor = New lspAFIPTest.EmisorAvicolaSolicitud()
                        End If
                        Dim cTexto1 As String = cSubSeccion
                        ' For "EMISOR.<name>NO" with "1", the lookup below searches
                        ' <name>specified and stores False in it. With "0" it stores True.
                        If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cSubSeccion = cSubSeccion.Trim
                            cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        Dim infoPropiedad As System.Reflection.PropertyInfo
                        ' "EMISOR" alone gives an empty name here. The call fails with error 199
                        ' and still leaves the new, empty issuer in the request.
                        infoPropiedad = GetType(lspAFIPTest.EmisorAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' CLng rejects empty or non-numeric text with an exception. An
                                ' empty value for an Int64 issuer property therefore ends as error
                                ' 199 rather than storing 0.
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.emisor, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.emisor, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.emisor, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.emisor, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                            Case "SYSTEM.DATETIME"

                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.emisor, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.emisor, lValor, Nothing)
                            Case Else
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.emisor, cValor, Nothing)
                        End Select

                    ' Send GASTO.ITEMCANTIDAD before any gasto property, including TIPOIVANULO,
                    ' which also indexes by nIndice.
                    Case "gasto".ToUpper
                        If xlspGenerarLiquidacionAvicola.gasto Is Nothing Then
                            Dim nTemp(0) As lspAFIPTest.GastoSolicitud
                            xlspGenerarLiquidacionAvicola.gasto = nTemp
                        End If
                        Select Case cSubSeccion
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionAvicola.gasto = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIPTest.GastoSolicitud
                                    xlspGenerarLiquidacionAvicola.gasto = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionAvicola.gasto(j) = New lspAFIPTest.GastoSolicitud()
                                    Next
                                End If
                            ' tipoIVANulo is an enum, so it is mapped here rather than through the
                            ' generic conversion, which would pass a string and fail.
                            Case "tipoivanulo".ToUpper
                                ' Compared case-sensitively against cValor as passed, so "ex" does
                                ' not match. Either the letters or the digit is accepted: 1 is EX,
                                ' 2 is NA, 3 is TF and 0 is NG. Any other value, including an
                                ' empty one, silently becomes NG and never raises an error.
                                Select Case cValor
                                    ' The digits are matched as text. "01" or " 1" does not equal
                                    ' "1", so it falls to Case Else and becomes NG.
                                    Case "EX", "1"
                                        xlspGenerarLiquidacionAvicola.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.EX
                                    Case "NA", "2"
                                        xlspGenerarLiquidacionAvicola.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.NA
                                    Case "TF", "3"
                                        xlspGenerarLiquidacionAvicola.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.TF
                                    Case "NG", "0"
                                        xlspGenerarLiquidacionAvicola.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.NG
                                    Case Else
                                        ' The call still returns True here. By its result alone,
                                        ' an unrecognised value cannot be told apart from an
                                        ' explicit NG or 0.
                                        xlspGenerarLiquidacionAvicola.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.NG
                                End Select
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Other gasto properties are named by the second segment, as in
                                ' "GASTO.<property>", and land on gasto(nIndice).
                                infoPropiedad = GetType(lspAFIPTest.GastoSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.gasto(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.gasto(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.gasto(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.gasto(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.gasto(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.gasto(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.gasto(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Both the singular and the plural section names reach the same
                    ' bonificacionesPenalizaciones list.
                    Case "bonificacionpenalizacion".ToUpper, "bonificacionespenalizaciones".ToUpper
                        ' Either alias runs the same check on the same list.
                        ' "BONIFICACIONPENALIZACION.ITEMCANTIDAD" therefore sizes the list that
                        ' "BONIFICACIONESPENALIZACIONES.<property>" then fills.
                        If xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones Is Nothing Then
                            Dim nTemp(0) As lspAFIPTest.BonificacionPenalizacionAvicola
                            xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones = nTemp
                        End If
                        Select Case cSubSeccion
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIPTest.BonificacionPenalizacionAvicola
                                    xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones(j) = New lspAFIPTest.BonificacionPenalizacionAvicola()
                                    Next
                                End If
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Each entry is found by the second segment on the bonus and
                                ' penalty item type, with nIndice choosing which entry is set.
                                infoPropiedad = GetType(lspAFIPTest.BonificacionPenalizacionAvicola).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.bonificacionesPenalizaciones(nIndice), cValor, Nothing)
                                End Select
                        End Select


                    ' Detail items must be counted before their own properties and before any
                    ' nested compra asociada list is sized.
                    Case "itemDetalleLiquidacion".ToUpper
                        If xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion Is Nothing Then
                            Dim nTemp(0) As lspAFIPTest.ItemDetalleLiquidacionAvicolaSolicitud
                            xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion = nTemp
                        End If
                        Select Case cSubSeccion
                            ' A count of "2" builds detail items 0 and 1. Each item holds its own
                            ' nested list, so nested compra asociada counts must then be sent per
                            ' item, once with nIndice 0 and once with nIndice 1.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIPTest.ItemDetalleLiquidacionAvicolaSolicitud
                                    xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(j) = New lspAFIPTest.ItemDetalleLiquidacionAvicolaSolicitud()
                                    Next
                                End If
                            ' Both spellings reach the same nested list. Here the third segment is
                            ' either ITEMCANTIDAD or the property name. nIndice picks the detail
                            ' item and nSubIndice the associated settlement, as in
                            ' "ITEMDETALLELIQUIDACION.LIQUIDACIONCOMPRAASOCIADA.ITEMCANTIDAD".
                            Case "liquidacionCompraAsociada".ToUpper, "ajustecompreasociada".ToUpper
                                ' The third segment is read here, either as ITEMCANTIDAD or as the
                                ' nested property name, as in
                                ' "ITEMDETALLELIQUIDACION.LIQUIDACIONCOMPRAASOCIADA.<property>".
                                Select Case cTipoBase
                                    Case "ITEMCANTIDAD"
                                        ' Unlike the other lists, this nested list is not created
                                        ' when missing. A compra asociada property sent before
                                        ' this count fails on the Nothing list with error 199. The
                                        ' detail item at nIndice must already exist, so
                                        ' ITEMDETALLELIQUIDACION.ITEMCANTIDAD must come first.
                                        ' Resending that outer count later replaces every detail
                                        ' item and with it these nested lists.
                                        If CInt(cValor) = 0 Then
                                            ' A zero count empties only the nested list of the
                                            ' detail item at nIndice. The other detail items keep
                                            ' theirs.
                                            xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada = Nothing
                                        Else
                                            Dim aItems(CInt(cValor) - 1) As lspAFIPTest.LiquidacionCompraAsociada
                                            xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada = aItems
                                            For j As Integer = 0 To CInt(cValor) - 1
                                                ' For nIndice 1 and a count of 2, this fills entries
                                                ' 0 and 1 under itemDetalleLiquidacion(1). Values
                                                ' later set with nSubIndice 0 or 1 go to these new
                                                ' objects.
                                                xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(j) = New lspAFIPTest.LiquidacionCompraAsociada()
                                            Next
                                        End If
                                    Case Else
                                        ' The rewrite here acts on the third segment, which is the
                                        ' nested property name. No exemption list applies.
                                        If Right(cTipoBase, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cTipoBase = cTipoBase.Trim
                                            cTipoBase = cTipoBase.Substring(0, cTipoBase.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        Dim infoPropiedad As System.Reflection.PropertyInfo
                                        ' The lookup is on the compra asociada type. The target
                                        ' needs two indexes, nIndice for the detail item and
                                        ' nSubIndice for the entry, and either one out of range
                                        ' ends as error 199.
                                        infoPropiedad = GetType(lspAFIPTest.LiquidacionCompraAsociada).GetProperty(cTipoBase, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' This nested list is the only place nSubIndice is
                                                ' read. It must be below the nested count sent for
                                                ' the same nIndice.
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lValor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lValor = True
                                                End If
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), lValor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' Properties of the detail item itself, named by the second segment.
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Detail item properties use the second segment, as in
                                ' "ITEMDETALLELIQUIDACION.<property>". nIndice picks the item, and
                                ' nSubIndice is not read on this path.
                                infoPropiedad = GetType(lspAFIPTest.ItemDetalleLiquidacionAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.itemDetalleLiquidacion(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' The receiver is a single object. The property name is the second segment,
                    ' and nIndice is ignored.
                    Case "receptor".ToUpper
                        ' Like the issuer, the receiver is created on first use and filled across
                        ' calls. Its properties need no count first.
                        If xlspGenerarLiquidacionAvicola.receptor Is Nothing Then
                            xlspGenerarLiquidacionAvicola.receptor = New lspAFIPTest.ReceptorAvicolaSolicitud()
                        End If
                        Dim cTexto1 As String = cSubSeccion
                        If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cSubSeccion = cSubSeccion.Trim
                            cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        Dim infoPropiedad As System.Reflection.PropertyInfo
                        ' Receiver properties are searched by the second segment. Any third
                        ' segment is ignored.
                        infoPropiedad = GetType(lspAFIPTest.ReceptorAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.receptor, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.receptor, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.receptor, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.receptor, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                            Case "SYSTEM.DATETIME"

                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.receptor, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.receptor, lValor, Nothing)
                            Case Else
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.receptor, cValor, Nothing)
                        End Select

                    ' A single object like the issuer. The property name is the second segment,
                    ' and nIndice is ignored.
                    Case "resultadoProductivo".ToUpper
                        ' This object is created on first use and kept until LIMPIAR, so its
                        ' properties accumulate across calls.
                        If xlspGenerarLiquidacionAvicola.resultadoProductivo Is Nothing Then
                            xlspGenerarLiquidacionAvicola.resultadoProductivo = New lspAFIPTest.ResultadoProductivoAvicolaSolicitud()
                        End If
                        Dim cTexto1 As String = cSubSeccion
                        If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cSubSeccion = cSubSeccion.Trim
                            cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        Dim infoPropiedad As System.Reflection.PropertyInfo
                        ' The lookup uses the second segment. "RESULTADOPRODUCTIVO" alone fails
                        ' with error 199 but leaves the empty object created above in the request.
                        infoPropiedad = GetType(lspAFIPTest.ResultadoProductivoAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.resultadoProductivo, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.resultadoProductivo, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.resultadoProductivo, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.resultadoProductivo, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                            Case "SYSTEM.DATETIME"

                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.resultadoProductivo, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.resultadoProductivo, lValor, Nothing)
                            Case Else
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola.resultadoProductivo, cValor, Nothing)
                        End Select

                    ' A one-segment path names a property of the request itself. Any further
                    ' segments are ignored for the lookup.
                    Case Else
                        ' The NO rewrite applies to the section name here, because the section is
                        ' the property name.
                        If Right(cSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' For a one-segment path "<name>NO" with "0", the request property
                            ' <name>specified is set True. With "1" it is set False.
                            cSeccion = cSeccion.Trim
                            cSeccion = cSeccion.Substring(0, cSeccion.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        Dim infoPropiedad As System.Reflection.PropertyInfo
                        ' A property of the request that holds a list or an object is not
                        ' converted here. A string passed to it makes SetValue throw, which gives
                        ' error 199.
                        infoPropiedad = GetType(lspAFIPTest.GenerarLiquidacionAvicolaSolicitud).GetProperty(cSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' A one-segment path writes to the request object itself, so
                                ' neither nIndice nor nSubIndice is read here.
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                            Case "SYSTEM.DATETIME"

                                ' ParseExact is called with no styles, so even a leading or
                                ' trailing space next to the eight digits makes it throw and end
                                ' as error 199.
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola, lValor, Nothing)
                            Case Else
                                infoPropiedad.SetValue(xlspGenerarLiquidacionAvicola, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' Every failure gets the same number, 199, so only the message tells causes apart.
                ' The segments are joined with no separator and may already carry the "specified"
                ' rewrite. For example, a failure on "DTE.TIPODTE" with nIndice 0 ends in " error
                ' propiedadDTETIPODTE0". Containers created and values set before the exception
                ' stay in the request, because nothing is rolled back.
                iUltimoNumeroError = 199
                ' The text puts ex.Message first and does not include nSubIndice. Failures on
                ' different compra asociada entries of the same detail item can therefore produce
                ' the same message.
                strUltimoMensajeError = ex.Message & " error propiedad" & cSeccion & cSubSeccion & cTipoBase & cPropiedad & nIndice.ToString
                Resultado = False
            End Try
        Else
            ' Production mode uses the same paths, aliases, order rules and conversions as the
            ' test branch. Every container and item is an lspAFIP type, and values land in
            ' xlspGenerarLiquidacionRealAvicola. Values set while Modo was Test are not carried
            ' over.
            Try
                Select Case cSeccion
                    Case "datosliquidacion".ToUpper
                        If xlspGenerarLiquidacionRealAvicola.datosLiquidacion Is Nothing Then
                            ' This datosLiquidacion belongs to the production request. One built
                            ' earlier in test mode stays in the test request and is not reused.
                            xlspGenerarLiquidacionRealAvicola.datosLiquidacion = New lspAFIP.DatosLiquidacionAvicolaSolicitud()
                        End If
                        Select Case cSubSeccion
                            Case "condicionventa".ToUpper
                                If xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta Is Nothing Then
                                    ' As in test mode, the one-slot array holds Nothing until
                                    ' DATOSLIQUIDACION.CONDICIONVENTA.ITEMCANTIDAD is sent, so
                                    ' condition properties sent first fail with error 199.
                                    Dim nTemp(0) As lspAFIP.CondicionVentaSolicitud
                                    xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta = nTemp
                                End If
                                Select Case cTipoBase
                                    ' A count of n gives indexes 0 to n-1 and wipes any condition
                                    ' already filled; "0" leaves the list Nothing.
                                    Case "ITEMCANTIDAD"
                                        ' In production,
                                        ' "DATOSLIQUIDACION.CONDICIONVENTA.ITEMCANTIDAD" with "2"
                                        ' builds conditions 0 and 1, which nIndice 0 and 1 then
                                        ' fill.
                                        If CInt(cValor) = 0 Then
                                            xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta = Nothing
                                        Else
                                            Dim aItems(CInt(cValor) - 1) As lspAFIP.CondicionVentaSolicitud
                                            xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta = aItems
                                            For j As Integer = 0 To CInt(cValor) - 1
                                                xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta(j) = New lspAFIP.CondicionVentaSolicitud()
                                            Next
                                        End If
                                    Case Else
                                        ' "Not sent" switch for a condition property "xNO":
                                        ' "VERDADERO" sets "xSPECIFIED" to False, and "FALSO" sets
                                        ' it to True.
                                        If Right(cTipoBase, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cTipoBase = cTipoBase.Trim
                                            cTipoBase = cTipoBase.Substring(0, cTipoBase.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        Dim infoPropiedad As System.Reflection.PropertyInfo
                                        ' An unknown condition property name gives Nothing here
                                        ' and error 199 on the next line.
                                        infoPropiedad = GetType(lspAFIP.CondicionVentaSolicitud).GetProperty(cTipoBase, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' nIndice must be below the condition count sent in
                                                ' production mode. A count sent while Modo was Test
                                                ' sized only the test list.
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta(nIndice), CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta(nIndice), CInt(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                ' Parsed with the en-US format, so "0.5" means one
                                                ' half on any server culture.
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                            Case "SYSTEM.DATETIME"

                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lValor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lValor = True
                                                End If
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta(nIndice), lValor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.condicionVenta(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' A production farm starts empty even if a test farm was filled. The
                            ' two stay side by side until LIMPIAR rebuilds both.
                            Case "granja".ToUpper
                                If xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja Is Nothing Then
                                    xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja = New lspAFIP.DatosGranjaAvicola()
                                End If
                                ' Same exemption for the two destination codes. Without it,
                                ' "CODPROVINCIADESTINO" with "1" would look for
                                ' CODPROVINCIADESTIspecified and fail.
                                If Right(cTipoBase, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") AndAlso (Not cTipoBase.ToUpper = "codLocalidadDestino".ToUpper And Not cTipoBase.ToUpper = "codProvinciaDestino".ToUpper) Then
                                    cTipoBase = cTipoBase.Trim
                                    cTipoBase = cTipoBase.Substring(0, cTipoBase.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' The lookup uses the third segment, as in
                                ' "DATOSLIQUIDACION.GRANJA.<property>". A fourth segment does not
                                ' change which property is set.
                                infoPropiedad = GetType(lspAFIP.DatosGranjaAvicola).GetProperty(cTipoBase, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        ' CShort limits Int16 farm values to -32768 to 32767.
                                        ' Anything outside that range throws and ends as error
                                        ' 199.
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja, lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion.granja, cValor, Nothing)
                                End Select
                            Case Else
                                ' Applies the destination-code exemption to a property named
                                ' directly under datosLiquidacion.
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") AndAlso (Not cSubSeccion.ToUpper = "codLocalidadDestino".ToUpper And Not cSubSeccion.ToUpper = "codProvinciaDestino".ToUpper) Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Because of the exemption above,
                                ' "DATOSLIQUIDACION.CODLOCALIDADDESTINO" with "1" searches that
                                ' name itself. The 1 is then converted by the property's own type
                                ' instead of becoming a flag.
                                infoPropiedad = GetType(lspAFIP.DatosLiquidacionAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion, lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.datosLiquidacion, cValor, Nothing)
                                End Select
                        End Select

                    ' Production DTE paths work like the test ones. "DTE.ITEMCANTIDAD" sizes the
                    ' list, "DTE.TIPODTE" maps the enum, and any other second segment is a
                    ' property of the DTE at nIndice.
                    Case "dte".ToUpper
                        ' The DTE list keeps a single Nothing slot until DTE.ITEMCANTIDAD is sent.
                        If xlspGenerarLiquidacionRealAvicola.dte Is Nothing Then
                            Dim nTemp(0) As lspAFIP.DTEAvicolaSolicitud
                            xlspGenerarLiquidacionRealAvicola.dte = nTemp
                        End If
                        Select Case cSubSeccion
                            Case "ITEMCANTIDAD"
                                ' A zero count removes only this request's DTE list. The test
                                ' request's list is unaffected.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionRealAvicola.dte = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIP.DTEAvicolaSolicitud
                                    xlspGenerarLiquidacionRealAvicola.dte = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionRealAvicola.dte(j) = New lspAFIP.DTEAvicolaSolicitud()
                                    Next
                                End If
                            Case "TIPODTE"
                                Dim caracter() As Char
                                caracter = cValor.ToCharArray()
                                ' Only exactly "E" or "I" match here. "e" reaches CInt below and
                                ' fails with error 199.
                                Select Case caracter
                                    Case "E"
                                        ' The value goes to dte(nIndice) of the production
                                        ' request. An index at or beyond the DTE count throws and
                                        ' ends as error 199.
                                        xlspGenerarLiquidacionRealAvicola.dte(nIndice).tipoDTE = lspAFIP.TipoDTEAvicola.E
                                    Case "I"
                                        xlspGenerarLiquidacionRealAvicola.dte(nIndice).tipoDTE = lspAFIP.TipoDTEAvicola.I
                                    Case Else
                                        ' A numeric value is stored as the enum's number without
                                        ' checking that it is a defined member.
                                        xlspGenerarLiquidacionRealAvicola.dte(nIndice).tipoDTE = CInt(cValor)
                                End Select
                            Case Else
                                ' For "DTE.<name>NO" with "V", the flag <name>specified is set
                                ' False. With "F" it is set True.
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                infoPropiedad = GetType(lspAFIP.DTEAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.dte(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.dte(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' Under en-US rules, "1,000.25" parses as 1000.25, because
                                        ' the comma is read as a thousands separator.
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.dte(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.dte(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.dte(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.dte(nIndice), cValor, Nothing)
                                End Select
                        End Select
                    Case "remito".ToUpper
                        ' Send REMITO.ITEMCANTIDAD first; a remito property sent earlier hits the
                        ' Nothing slot.
                        If xlspGenerarLiquidacionRealAvicola.remito Is Nothing Then
                            Dim nTemp(0) As lspAFIP.RemitoSolicitud
                            xlspGenerarLiquidacionRealAvicola.remito = nTemp
                        End If
                        Select Case cSubSeccion
                            ' With a count of "1", only remito 0 exists afterwards, so every
                            ' remito property call must then pass nIndice 0.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionRealAvicola.remito = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIP.RemitoSolicitud
                                    xlspGenerarLiquidacionRealAvicola.remito = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionRealAvicola.remito(j) = New lspAFIP.RemitoSolicitud()
                                    Next
                                End If
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Remito properties are found by the second segment on the
                                ' production remito type. The value is converted according to the
                                ' type of the property found.
                                infoPropiedad = GetType(lspAFIP.RemitoSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.remito(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.remito(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.remito(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.remito(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.remito(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.remito(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    Case "tributo".ToUpper
                        ' Send TRIBUTO.ITEMCANTIDAD first; resending it later empties every
                        ' tributo already filled.
                        If xlspGenerarLiquidacionRealAvicola.tributo Is Nothing Then
                            Dim nTemp(0) As lspAFIP.TributoSolicitud
                            xlspGenerarLiquidacionRealAvicola.tributo = nTemp
                        End If
                        Select Case cSubSeccion
                            Case "ITEMCANTIDAD"
                                ' A zero count leaves the production tributo list as Nothing
                                ' rather than an empty array. The next TRIBUTO call of any kind
                                ' brings back the one-slot placeholder.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionRealAvicola.tributo = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIP.TributoSolicitud
                                    xlspGenerarLiquidacionRealAvicola.tributo = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionRealAvicola.tributo(j) = New lspAFIP.TributoSolicitud()
                                    Next
                                End If
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                infoPropiedad = GetType(lspAFIP.TributoSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.tributo(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.tributo(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        ' Int16 tributo properties take CShort, so a value beyond
                                        ' -32768 to 32767 ends as error 199.
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.tributo(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.tributo(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.tributo(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.tributo(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.tributo(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' The production issuer is filled by "EMISOR.<property>", as in test mode,
                    ' with no count and with nIndice ignored.
                    Case "emisor".ToUpper
                        If xlspGenerarLiquidacionRealAvicola.emisor Is Nothing Then
                            xlspGenerarLiquidacionRealAvicola.emisor = New lspAFIP.EmisorAvicolaSolicitud()
                        End If
                        Dim cTexto1 As String = cSubSeccion
                        If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cSubSeccion = cSubSeccion.Trim
                            cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        Dim infoPropiedad As System.Reflection.PropertyInfo
                        infoPropiedad = GetType(lspAFIP.EmisorAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.emisor, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.emisor, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.emisor, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.emisor, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                            Case "SYSTEM.DATETIME"

                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.emisor, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.emisor, lValor, Nothing)
                            Case Else
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.emisor, cValor, Nothing)
                        End Select

                    Case "gasto".ToUpper
                        ' Send GASTO.ITEMCANTIDAD first; resending it later empties every gasto
                        ' already filled.
                        If xlspGenerarLiquidacionRealAvicola.gasto Is Nothing Then
                            Dim nTemp(0) As lspAFIP.GastoSolicitud
                            xlspGenerarLiquidacionRealAvicola.gasto = nTemp
                        End If
                        Select Case cSubSeccion
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionRealAvicola.gasto = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIP.GastoSolicitud
                                    xlspGenerarLiquidacionRealAvicola.gasto = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionRealAvicola.gasto(j) = New lspAFIP.GastoSolicitud()
                                    Next
                                End If
                            Case "tipoivanulo".ToUpper
                                ' Case-sensitive match on the value as passed. Unlisted values,
                                ' lower-case letters included, become NG without an error.
                                Select Case cValor
                                    ' Each pair maps a code and its digit to one member. For
                                    ' example, "2" sets NA and "3" sets TF on gasto(nIndice) of
                                    ' the production request.
                                    Case "EX", "1"
                                        xlspGenerarLiquidacionRealAvicola.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.EX
                                    Case "NA", "2"
                                        xlspGenerarLiquidacionRealAvicola.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.NA
                                    Case "TF", "3"
                                        xlspGenerarLiquidacionRealAvicola.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.TF
                                    Case "NG", "0"
                                        xlspGenerarLiquidacionRealAvicola.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.NG
                                    Case Else
                                        ' Empty text also lands here. It is stored as NG, and the
                                        ' call returns True.
                                        xlspGenerarLiquidacionRealAvicola.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.NG
                                End Select
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Gasto properties other than TIPOIVANULO are found by the second
                                ' segment on the production gasto type.
                                infoPropiedad = GetType(lspAFIP.GastoSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.gasto(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.gasto(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.gasto(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.gasto(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.gasto(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.gasto(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.gasto(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    Case "bonificacionpenalizacion".ToUpper, "bonificacionespenalizaciones".ToUpper
                        ' The singular and plural section names share this list; count it before
                        ' setting any item.
                        If xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones Is Nothing Then
                            Dim nTemp(0) As lspAFIP.BonificacionPenalizacionAvicola
                            xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones = nTemp
                        End If
                        Select Case cSubSeccion
                            Case "ITEMCANTIDAD"
                                ' Whichever alias sends "0", the single shared list becomes
                                ' Nothing, so neither alias can reach an old entry afterwards.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIP.BonificacionPenalizacionAvicola
                                    xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones(j) = New lspAFIP.BonificacionPenalizacionAvicola()
                                    Next
                                End If
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Entries are looked up by the second segment, and nIndice picks
                                ' the entry in the production list.
                                infoPropiedad = GetType(lspAFIP.BonificacionPenalizacionAvicola).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.bonificacionesPenalizaciones(nIndice), cValor, Nothing)
                                End Select
                        End Select


                    Case "itemDetalleLiquidacion".ToUpper
                        ' The detail list must be sized before any detail property or nested
                        ' compra asociada count.
                        If xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion Is Nothing Then
                            Dim nTemp(0) As lspAFIP.ItemDetalleLiquidacionAvicolaSolicitud
                            xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion = nTemp
                        End If
                        Select Case cSubSeccion
                            Case "ITEMCANTIDAD"
                                ' A count of "3" gives detail items 0 to 2. nIndice 3 in a later
                                ' detail or compra asociada call fails with error 199.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion = Nothing
                                Else
                                    Dim aItems(CInt(cValor) - 1) As lspAFIP.ItemDetalleLiquidacionAvicolaSolicitud
                                    xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion = aItems
                                    For j As Integer = 0 To CInt(cValor) - 1
                                        xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(j) = New lspAFIP.ItemDetalleLiquidacionAvicolaSolicitud()
                                    Next
                                End If
                            Case "liquidacionCompraAsociada".ToUpper, "ajustecompreasociada".ToUpper
                                Select Case cTipoBase
                                    Case "ITEMCANTIDAD"
                                        ' This nested list is not created when missing. Its count
                                        ' must be sent before its properties, and the parent
                                        ' detail item at nIndice must already exist.
                                        If CInt(cValor) = 0 Then
                                            ' Only the detail item at nIndice loses its nested
                                            ' list. An nIndice beyond the detail count throws
                                            ' before anything changes.
                                            xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada = Nothing
                                        Else
                                            Dim aItems(CInt(cValor) - 1) As lspAFIP.LiquidacionCompraAsociada
                                            xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada = aItems
                                            For j As Integer = 0 To CInt(cValor) - 1
                                                xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(j) = New lspAFIP.LiquidacionCompraAsociada()
                                            Next
                                        End If
                                    Case Else
                                        ' The rewrite acts on the nested property name in the
                                        ' third segment.
                                        If Right(cTipoBase, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cTipoBase = cTipoBase.Trim
                                            cTipoBase = cTipoBase.Substring(0, cTipoBase.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        Dim infoPropiedad As System.Reflection.PropertyInfo
                                        infoPropiedad = GetType(lspAFIP.LiquidacionCompraAsociada).GetProperty(cTipoBase, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' nSubIndice must be below the nested count sent for
                                                ' this nIndice; otherwise the call ends as error
                                                ' 199.
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim lValor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lValor = True
                                                End If
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), lValor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), cValor, Nothing)
                                        End Select
                                End Select
                            Case Else
                                If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubSeccion = cSubSeccion.Trim
                                    cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As System.Reflection.PropertyInfo
                                ' Production detail properties use the second segment. nSubIndice
                                ' is not read here.
                                infoPropiedad = GetType(lspAFIP.ItemDetalleLiquidacionAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice), System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice), lValor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' The production receiver is created on first use and filled by
                    ' "RECEPTOR.<property>", with nIndice ignored.
                    Case "receptor".ToUpper
                        If xlspGenerarLiquidacionRealAvicola.receptor Is Nothing Then
                            xlspGenerarLiquidacionRealAvicola.receptor = New lspAFIP.ReceptorAvicolaSolicitud()
                        End If
                        Dim cTexto1 As String = cSubSeccion
                        If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cSubSeccion = cSubSeccion.Trim
                            cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        Dim infoPropiedad As System.Reflection.PropertyInfo
                        infoPropiedad = GetType(lspAFIP.ReceptorAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.receptor, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.receptor, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.receptor, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.receptor, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                            Case "SYSTEM.DATETIME"

                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.receptor, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.receptor, lValor, Nothing)
                            Case Else
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.receptor, cValor, Nothing)
                        End Select

                    ' Values are set by "RESULTADOPRODUCTIVO.<property>" on the production
                    ' request, and the object persists until LIMPIAR.
                    Case "resultadoProductivo".ToUpper
                        If xlspGenerarLiquidacionRealAvicola.resultadoProductivo Is Nothing Then
                            xlspGenerarLiquidacionRealAvicola.resultadoProductivo = New lspAFIP.ResultadoProductivoAvicolaSolicitud()
                        End If
                        Dim cTexto1 As String = cSubSeccion
                        If Right(cSubSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cSubSeccion = cSubSeccion.Trim
                            cSubSeccion = cSubSeccion.Substring(0, cSubSeccion.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        Dim infoPropiedad As System.Reflection.PropertyInfo
                        infoPropiedad = GetType(lspAFIP.ResultadoProductivoAvicolaSolicitud).GetProperty(cSubSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.resultadoProductivo, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.resultadoProductivo, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.resultadoProductivo, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.resultadoProductivo, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                            Case "SYSTEM.DATETIME"

                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.resultadoProductivo, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.resultadoProductivo, lValor, Nothing)
                            Case Else
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola.resultadoProductivo, cValor, Nothing)
                        End Select

                    Case Else
                        ' The NO rewrite applies to the section name here, because the section is
                        ' the property of the request.
                        If Right(cSeccion, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cSeccion = cSeccion.Trim
                            cSeccion = cSeccion.Substring(0, cSeccion.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        Dim infoPropiedad As System.Reflection.PropertyInfo
                        ' A section that names no property of the request gives Nothing here and
                        ' error 199 when its type is read.
                        infoPropiedad = GetType(lspAFIP.GenerarLiquidacionAvicolaSolicitud).GetProperty(cSeccion, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                        ' The production request converts values for the same six property types
                        ' as the test request's fallback. A request property of any other type
                        ' receives the raw string.
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim formatoEN As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola, System.Convert.ToDecimal(cValor, formatoEN), Nothing)
                            Case "SYSTEM.DATETIME"

                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola, lValor, Nothing)
                            Case Else
                                infoPropiedad.SetValue(xlspGenerarLiquidacionRealAvicola, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' The same single error number as in test mode. The message joins the segments
                ' without separators and shows any "specified" rewrite.
                iUltimoNumeroError = 199
                ' On any path that calls ToUpper or ToCharArray on cValor, a Nothing value throws
                ' inside the Try and ends here as error 199. A Nothing cTexto behaves differently:
                ' it escapes to the caller.
                strUltimoMensajeError = ex.Message & " error propiedad" & cSeccion & cSubSeccion & cTipoBase & cPropiedad & nIndice.ToString
                Resultado = False
            End Try
        End If

        ' True only means this call raised no exception. The error fields may still hold an
        ' earlier failure until LIMPIAR.
        Return Resultado
    End Function

End Class
