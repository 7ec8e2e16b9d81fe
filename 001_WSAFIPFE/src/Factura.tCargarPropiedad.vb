#Region "Imports"
Imports System
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Math
Imports WSAFIPFE.ServiceReference1
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports System.Net.Mail
Imports System.ServiceModel
Imports System.Globalization
Imports System.Runtime.InteropServices
#End Region

Partial Public Class Factura

#Region "Metodos Publicos"
    ''' <summary>
    ''' Metodo generico para cargar informacion en los objetos de la clase Factura
    ''' </summary>
    ''' <param name="cTexto">Nombre de la Propiedad a cargar. Ej. encabezado.nroComprobante</param>
    ''' <param name="cValor">Valor a asignar</param>
    ''' <param name="nIndice">Indice de la propiedad ITEM o IVA</param>
    ''' <param name="nSubIndice">No se usa</param>
    ''' <returns>True / False</returns>
    Public Function tCargarPropiedad(
            ByVal cTexto As String,
            ByVal cValor As String,
            ByVal nIndice As Integer,
            ByVal nSubIndice As Integer) As Boolean

        ' Only an unpadded LIMPIAR, in any letter case, resets the invoice, because this check
        ' runs before the trim below. The same word with spaces around it is parsed as a property
        ' name instead, and that property lookup fails with error 199.
        If cTexto.ToUpper = "LIMPIAR" Then
            ' This reset is the only place that clears the error fields. A successful load leaves
            ' the previous failure's number and message in place.
            Me.iUltimoNumeroError = 0
            Me.strUltimoMensajeError = ""
            ' Both the test and the production invoice are replaced, whatever Modo is set to, so a
            ' reset discards data loaded in either mode.
            xtcomprobante = New turismoTest.ComprobanteType
            xtRealcomprobante = New turismo.ComprobanteType
            Return True
        End If

        ' The path is split into up to four tags. Only Tag1 and Tag2 pick what gets written. Tag3
        ' and Tag4 appear only in the error message.
        Dim Tag1 As String = ""
        Dim TextoProcesar As String
        Dim Tag2 As String = ""
        Dim Tag3 As String = ""
        Dim Tag4 As String = ""
        Dim nPunto As Integer
        Dim tCargarRet As Boolean

        ' Uppercasing here makes every tag match case-insensitive. The Select Case labels below
        ' are uppercased to match, and the reflection lookups use IgnoreCase for the same reason.
        cTexto = cTexto.Trim.ToUpper
        TextoProcesar = ""
        tCargarRet = True

        ' Each block takes the text up to the next dot and keeps the rest for the following block.
        ' For example, "Items.Precio" gives Tag1 "ITEMS" and Tag2 "PRECIO". A path with no dot
        ' puts the whole name in Tag1 and leaves the later tags empty.
        nPunto = cTexto.IndexOf(".")
        ' IndexOf gives -1 when there is no dot, which is why the test is >= 0. A dot in the first
        ' position, as in ".PRECIO", leaves Tag1 empty. No label below matches an empty Tag1, so
        ' the call goes to the top-level lookup with an empty name and fails with error 199.
        If nPunto >= 0 Then
            Tag1 = cTexto.Substring(0, nPunto)
            ' The remainder starts after the dot, so the dot itself is dropped. A trailing dot, as
            ' in "ITEMS.", leaves an empty remainder, and the next block then sets Tag2 to "".
            cTexto = cTexto.Substring(nPunto + 1)
        Else
            Tag1 = cTexto
            cTexto = ""
        End If

        ' The second split works only on what the first one left. For "ITEMS.PRECIO" the remainder
        ' "PRECIO" has no dot, so Tag2 takes it whole and cTexto becomes "". The third and fourth
        ' blocks then find no dot and set Tag3 and Tag4 to "".
        nPunto = cTexto.IndexOf(".")
        If nPunto >= 0 Then
            Tag2 = cTexto.Substring(0, nPunto)
            cTexto = cTexto.Substring(nPunto + 1)
        Else
            Tag2 = cTexto
            cTexto = ""
        End If

        ' Tag3 and Tag4 get text only when the path has at least three or four parts. Because no
        ' branch reads them, an extra level such as "ITEMS.PRECIO.X" is accepted silently and
        ' still writes PRECIO.
        nPunto = cTexto.IndexOf(".")
        If nPunto >= 0 Then
            Tag3 = cTexto.Substring(0, nPunto)
            cTexto = cTexto.Substring(nPunto + 1)
        Else
            Tag3 = cTexto
            cTexto = ""
        End If

        ' Text after a fourth dot is dropped. "A.B.C.D.E" gives Tag4 "D", and "E" is ignored.
        nPunto = cTexto.IndexOf(".")
        ' By this point the first three dots have been consumed, so any dot left in cTexto is the
        ' fourth one of the original path.
        If nPunto >= 0 Then
            Tag4 = cTexto.Substring(0, nPunto)
            cTexto = cTexto.Substring(nPunto + 1)
        Else
            Tag4 = cTexto
            cTexto = ""
        End If

        ' Test mode writes the turismoTest objects. Any other mode writes the turismo objects.
        ' Data loaded in one mode is not visible in the other, so Modo has to be set before the
        ' first property is loaded.
        If Me.Modo = modoFiscal.Test Then
            ' Any exception in this branch turns into error 199 and a False result. Changes made
            ' before the failing step are kept, such as a placeholder array or a resized array.
            Try
                ' Tag1 keeps any spaces that sat next to a dot. The outer trim only removes spaces
                ' at the ends of the whole path. "ITEMS .PRECIO" therefore gives Tag1 "ITEMS ",
                ' which matches no label, falls to the top-level lookup and fails with error 199.
                Select Case Tag1
                    ' Each collection accepts its name with or without the "array" prefix. Tag2
                    ' names either ITEMCANTIDAD or a field of one element, and nIndice picks that
                    ' element.
                    Case "arrayDatosAdicionales".ToUpper, "DatosAdicionales".ToUpper
                        ' The placeholder holds one slot that is Nothing. Setting a field before
                        ' ITEMCANTIDAD therefore has no object to write to and fails with error
                        ' 199, but the placeholder stays on the invoice.
                        If xtcomprobante.arrayDatosAdicionales Is Nothing Then
                            ' In Visual Basic, Dim with (0) declares the upper bound, not the
                            ' length. This creates an array of length one whose single slot holds
                            ' Nothing.
                            Dim DatosAdicionales(0) As turismoTest.TipoDatoAdicionalType
                            xtcomprobante.arrayDatosAdicionales = DatosAdicionales
                        End If
                        ' Tag2 is compared exactly, including its spaces. A path with no second
                        ' part, such as "DatosAdicionales" alone, leaves Tag2 empty. That reaches
                        ' Case Else, looks up a property with an empty name and fails with error
                        ' 199, after the placeholder above has already been attached.
                        Select Case Tag2
                            ' ITEMCANTIDAD replaces the whole collection with new, empty elements,
                            ' which discards any fields already loaded. The count must therefore
                            ' be sent before any of the fields. nIndice is ignored for the count.
                            Case "ITEMCANTIDAD"
                                ' A count of 0 removes the collection entirely instead of leaving
                                ' an empty array. Text that is not a whole number fails the
                                ' conversion and returns error 199.
                                If CInt(cValor) = 0 Then
                                    ' After the collection is set to Nothing, the next field
                                    ' written to it passes the Is Nothing check again and gets a
                                    ' fresh one-slot placeholder. Writing a field after a count of
                                    ' 0 therefore fails the same way as writing one before any
                                    ' count.
                                    xtcomprobante.arrayDatosAdicionales = Nothing
                                Else
                                    ' The upper bound is the count minus one, so "3" gives slots
                                    ' 0, 1 and 2, and each gets its own new element in the loop.
                                    Dim DatosAdicionales(CInt(cValor) - 1) As turismoTest.TipoDatoAdicionalType
                                    ' The new array is attached to the invoice before its slots
                                    ' are filled. If the loop stopped midway, the invoice would
                                    ' hold a partly filled array. Each CInt call converts the same
                                    ' text, so all three calls agree on the bound.
                                    xtcomprobante.arrayDatosAdicionales = DatosAdicionales
                                    ' CInt reads the text with the machine's culture and rounds a
                                    ' fraction to a whole number, halves going to the even
                                    ' neighbour. On a machine that uses a dot as the decimal
                                    ' separator, "2.6" gives 3 slots and "2.5" gives 2.
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtcomprobante.arrayDatosAdicionales(ITEM) = New turismoTest.TipoDatoAdicionalType
                                    Next
                                End If
                            Case Else
                                ' A field name ending in NO, given a yes/no value, is redirected
                                ' to the matching Specified flag with the value inverted. For
                                ' example, "CAMPONO" with "1" sets CAMPOspecified to False, and
                                ' with "0" sets it to True. This also applies to a real field
                                ' whose name ends in NO when it receives one of these tokens.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                    Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    ' The trim only matters when Tag2 carries spaces from around a
                                    ' dot. "DatosAdicionales. CAMPONO" still resolves here after
                                    ' trimming. A name with the same space that does not take this
                                    ' redirect keeps the space and fails the lookup.
                                    Tag2 = Tag2.Trim
                                    ' The last two characters are cut off. A Tag2 that is exactly
                                    ' "NO" is left empty, so the lookup then searches for a
                                    ' property named "specified" alone.
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    ' The lowercase suffix does not matter, because the lookup
                                    ' below ignores case. "CAMPONO" becomes "CAMPOspecified".
                                    Tag2 = Tag2 + "specified"
                                    ' A true-like value means "leave this field out", so it
                                    ' becomes F. FALSO, F and 0 become T. The Boolean case below
                                    ' then turns these into False and True.
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        ' The flag travels as the text F or T because cValor is a
                                        ' string. When the target property is Boolean, the Boolean
                                        ' case below reads F as False and T as True.
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup ignores case because Tag2 is uppercased. An unknown
                                ' name returns Nothing, and the type check on the next line then
                                ' fails with error 199.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismoTest.TipoDatoAdicionalType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' The conversion depends on the property's declared type. nIndice
                                ' must be within the size set by ITEMCANTIDAD, otherwise the
                                ' element access fails with error 199.
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    ' The match is on the exact full type name. A nullable
                                    ' property reports a longer generic name, and an enum property
                                    ' reports its own name, so both land in Case Else, where the
                                    ' plain string cannot be assigned and error 199 follows.
                                    Case "SYSTEM.INT64"
                                        ' CLng reads the text with the machine's culture and
                                        ' rounds fractions. Text beyond the Int64 range overflows
                                        ' and becomes error 199.
                                        Propiedad.SetValue(xtcomprobante.arrayDatosAdicionales(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        ' CInt rounds halves to the even neighbour, so "3.5"
                                        ' stores 4 and "4.5" stores 4 on a machine with a dot
                                        ' decimal separator. Values beyond the Int32 range fail
                                        ' with error 199.
                                        Propiedad.SetValue(xtcomprobante.arrayDatosAdicionales(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        ' CShort accepts only -32768 to 32767. "40000" overflows
                                        ' and becomes error 199.
                                        Propiedad.SetValue(xtcomprobante.arrayDatosAdicionales(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        ' Amounts are always read with en-US rules, whatever
                                        ' culture the machine uses. The dot is the decimal
                                        ' separator, so "1234.56" gives 1234.56. A comma is read
                                        ' as a group separator, so "1,5" gives 15.
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' The False argument tells CultureInfo to ignore user
                                        ' overrides of the en-US settings. The separators
                                        ' therefore stay fixed even where the machine's en-US
                                        ' settings were customised. A new culture object is built
                                        ' on every call.
                                        Propiedad.SetValue(xtcomprobante.arrayDatosAdicionales(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Dates must be exactly eight digits in year, month, day
                                        ' order, with no separators and no time part. Any other
                                        ' form fails with error 199.
                                        Propiedad.SetValue(xtcomprobante.arrayDatosAdicionales(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        ' Starting at False is what makes every token outside the
                                        ' list below mean False.
                                        Dim uSalida As Boolean = False
                                        ' VERDADERO, V, T and 1 mean True, in any letter case.
                                        ' Everything else, including an empty value, means False.
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            ' Only the listed tokens count as true. "TRUE", "SI"
                                            ' and "S" all store False. "1" is compared without
                                            ' ToUpper, which makes no difference for a digit.
                                            uSalida = True
                                        End If
                                        Propiedad.SetValue(xtcomprobante.arrayDatosAdicionales(nIndice), uSalida, Nothing)
                                    ' The raw text is assigned as is. This works for string
                                    ' properties only. A property of any unlisted type rejects the
                                    ' string and fails with error 199.
                                    Case Else
                                        ' The text is stored exactly as received. cValor is never
                                        ' trimmed, so leading or trailing spaces end up in the
                                        ' field.
                                        Propiedad.SetValue(xtcomprobante.arrayDatosAdicionales(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Payment methods follow the same rules as the additional data above:
                    ' placeholder slot, ITEMCANTIDAD first, the NO redirect and type-based
                    ' conversion.
                    Case "arrayFormasPago".ToUpper, "FormasPago".ToUpper
                        If xtcomprobante.arrayFormasPago Is Nothing Then
                            ' A one-slot placeholder, as for the additional data. Its single slot
                            ' is Nothing until a count is sent.
                            Dim FormasPago(0) As turismoTest.FormaPagoType
                            xtcomprobante.arrayFormasPago = FormasPago
                        End If
                        Select Case Tag2
                            ' Resizing discards payment methods already loaded, and 0 removes the
                            ' collection.
                            Case "ITEMCANTIDAD"
                                ' For example, "FormasPago.ItemCantidad" with "2" builds slots 0
                                ' and 1. Afterwards nIndice 0 and 1 reach real elements, and
                                ' nIndice 2 falls outside the array.
                                If CInt(cValor) = 0 Then
                                    xtcomprobante.arrayFormasPago = Nothing
                                Else
                                    Dim FormasPago(CInt(cValor) - 1) As turismoTest.FormaPagoType
                                    xtcomprobante.arrayFormasPago = FormasPago
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        ' Each slot gets its own new object, so fields written to
                                        ' one payment method never show up in another.
                                        xtcomprobante.arrayFormasPago(ITEM) = New turismoTest.FormaPagoType
                                    Next
                                End If
                            Case Else
                                ' Visual Basic's And and Or evaluate both sides, so every ToUpper
                                ' call here runs even when the name does not end in NO. A cValor
                                ' of Nothing therefore throws here and becomes error 199.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                    Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The name is resolved against the test payment type. A name this
                                ' type lacks fails even if other element types have it.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismoTest.FormaPagoType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' The declared type decides the conversion, not the shape of the
                                ' text. "12" stored into a string property stays the text "12".
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtcomprobante.arrayFormasPago(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtcomprobante.arrayFormasPago(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtcomprobante.arrayFormasPago(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' "1500.75" stores 1500.75. A currency symbol or an
                                        ' exponent such as "1e3" is not accepted and fails with
                                        ' error 199.
                                        Propiedad.SetValue(xtcomprobante.arrayFormasPago(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Separators make the exact-format parse fail. Only the
                                        ' eight bare digits are accepted.
                                        Propiedad.SetValue(xtcomprobante.arrayFormasPago(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        ' "Verdadero" and "VERDADERO" both count as true, because
                                        ' of ToUpper.
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        Propiedad.SetValue(xtcomprobante.arrayFormasPago(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Any non-string property rejects the raw text, and the
                                        ' exception becomes error 199.
                                        Propiedad.SetValue(xtcomprobante.arrayFormasPago(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Line items follow the same rules. Send the item count before any item field.
                    Case "arrayItems".ToUpper, "Items".ToUpper
                        ' The placeholder is created even when the call later fails. A failed item
                        ' write can therefore leave a one-slot array with a Nothing slot on the
                        ' invoice.
                        If xtcomprobante.arrayItems Is Nothing Then
                            Dim Items(0) As turismoTest.ItemType
                            xtcomprobante.arrayItems = Items
                        End If
                        Select Case Tag2
                            ' Resizing discards items already loaded, and 0 removes the
                            ' collection.
                            Case "ITEMCANTIDAD"
                                ' A count of "0" drops all items. A later item field write then
                                ' recreates the one-slot placeholder and fails, because its slot
                                ' has no object.
                                If CInt(cValor) = 0 Then
                                    xtcomprobante.arrayItems = Nothing
                                Else
                                    Dim Items(CInt(cValor) - 1) As turismoTest.ItemType
                                    xtcomprobante.arrayItems = Items
                                    ' After "Items.ItemCantidad" with "3", slots 0 to 2 each hold
                                    ' an empty item that is ready for field writes by nIndice.
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtcomprobante.arrayItems(ITEM) = New turismoTest.ItemType
                                    Next
                                End If
                            Case Else
                                ' This is the same redirect as for the other collections. Only
                                ' Tag2 is inspected, so a NO in Tag1 has no effect inside a
                                ' collection.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                    Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup uses public instance properties only. Public fields
                                ' or static members of the item type cannot be reached by name
                                ' here.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismoTest.ItemType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' This is the same conversion table as above, applied to the item
                                ' picked by nIndice.
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtcomprobante.arrayItems(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtcomprobante.arrayItems(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtcomprobante.arrayItems(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' Convert.ToDecimal with the en-US format accepts a
                                        ' leading sign and thousands commas. "-12.50" stores
                                        ' -12.5, and "1,234.5" stores 1234.5.
                                        Propiedad.SetValue(xtcomprobante.arrayItems(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' A value such as "2024-1-5" has separators and fails the
                                        ' exact parse.
                                        Propiedad.SetValue(xtcomprobante.arrayItems(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        ' The converted Boolean is written to the item chosen by
                                        ' nIndice. A negative nIndice fails like an index that is
                                        ' too large.
                                        Propiedad.SetValue(xtcomprobante.arrayItems(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Raw text is assigned unchanged. Only string properties
                                        ' accept it.
                                        Propiedad.SetValue(xtcomprobante.arrayItems(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Other taxes follow the same rules as the collections above.
                    Case "arrayOtrosTributos".ToUpper, "OtrosTributos".ToUpper
                        If xtcomprobante.arrayOtrosTributos Is Nothing Then
                            ' A one-slot placeholder, as for the other collections. The slot stays
                            ' Nothing until a count is sent.
                            Dim OtrosTributos(0) As turismoTest.OtroTributoType
                            xtcomprobante.arrayOtrosTributos = OtrosTributos
                        End If
                        Select Case Tag2
                            ' Each count replaces the tax array outright. Sending "2" and then "3"
                            ' leaves three new empty taxes, and the data written after the "2" is
                            ' lost.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xtcomprobante.arrayOtrosTributos = Nothing
                                Else
                                    Dim OtrosTributos(CInt(cValor) - 1) As turismoTest.OtroTributoType
                                    xtcomprobante.arrayOtrosTributos = OtrosTributos
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtcomprobante.arrayOtrosTributos(ITEM) = New turismoTest.OtroTributoType
                                    Next
                                End If
                            Case Else
                                ' When the value is not one of the seven tokens, the name is left
                                ' alone. A real field ending in NO that receives other text is
                                ' then written directly.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                    Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The redirect target, for example "CAMPOspecified", must exist on
                                ' the tax type. Otherwise the lookup returns Nothing and the type
                                ' check fails with error 199.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismoTest.OtroTributoType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' The type check reads the declared type. Double and Single
                                ' properties are not listed, so they fall to Case Else and reject
                                ' the string.
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtcomprobante.arrayOtrosTributos(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtcomprobante.arrayOtrosTributos(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtcomprobante.arrayOtrosTributos(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' Amounts are read with the fixed en-US rules no matter
                                        ' which culture the machine uses. The integer cases above,
                                        ' in contrast, follow the machine's culture.
                                        Propiedad.SetValue(xtcomprobante.arrayOtrosTributos(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        Propiedad.SetValue(xtcomprobante.arrayOtrosTributos(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        ' After a NO redirect, "1" has become F here, so the
                                        ' Specified flag stores False.
                                        Propiedad.SetValue(xtcomprobante.arrayOtrosTributos(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Only a string property accepts this raw text.
                                        Propiedad.SetValue(xtcomprobante.arrayOtrosTributos(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' VAT subtotals follow the same rules as the collections above.
                    Case "arraySubtotalesIVA".ToUpper, "SubtotalesIVA".ToUpper
                        If xtcomprobante.arraySubtotalesIVA Is Nothing Then
                            ' The VAT subtotal placeholder behaves like the others. It has one
                            ' slot holding Nothing until a count arrives.
                            Dim SubtotalesIVA(0) As turismoTest.SubtotalIVAType
                            xtcomprobante.arraySubtotalesIVA = SubtotalesIVA
                        End If
                        Select Case Tag2
                            Case "ITEMCANTIDAD"
                                ' A count that is not a whole number, such as "abc" or an empty
                                ' value, makes CInt throw, and the collection is left as it was
                                ' before this call.
                                If CInt(cValor) = 0 Then
                                    xtcomprobante.arraySubtotalesIVA = Nothing
                                Else
                                    ' The upper bound is the count minus one. "2" gives slots 0
                                    ' and 1.
                                    Dim SubtotalesIVA(CInt(cValor) - 1) As turismoTest.SubtotalIVAType
                                    xtcomprobante.arraySubtotalesIVA = SubtotalesIVA
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtcomprobante.arraySubtotalesIVA(ITEM) = New turismoTest.SubtotalIVAType
                                    Next
                                End If
                            Case Else
                                ' A NO-suffixed name with a yes/no token is turned into its
                                ' Specified flag with the meaning inverted.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                        Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup resolves against the test VAT subtotal type.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismoTest.SubtotalIVAType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' This is the same conversion table as the other collections.
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtcomprobante.arraySubtotalesIVA(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtcomprobante.arraySubtotalesIVA(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtcomprobante.arraySubtotalesIVA(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' The amount is read with en-US rules, so a comma is taken
                                        ' as a thousands separator, never as a decimal point.
                                        Propiedad.SetValue(xtcomprobante.arraySubtotalesIVA(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        Propiedad.SetValue(xtcomprobante.arraySubtotalesIVA(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        ' A Boolean field on the chosen subtotal gets True only
                                        ' for VERDADERO, V, T or 1.
                                        Propiedad.SetValue(xtcomprobante.arraySubtotalesIVA(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Raw text is stored unchanged. It works only for string
                                        ' properties.
                                        Propiedad.SetValue(xtcomprobante.arraySubtotalesIVA(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Linked invoices follow the same rules as the collections above.
                    Case "arrayComprobantesAsociados".ToUpper, "ComprobantesAsociados".ToUpper
                        If xtcomprobante.arrayComprobantesAsociados Is Nothing Then
                            ' The linked-invoice placeholder also starts as a single slot holding
                            ' Nothing.
                            Dim ComprobantesAsociados(0) As turismoTest.ComprobanteAsociadoType
                            xtcomprobante.arrayComprobantesAsociados = ComprobantesAsociados
                        End If
                        Select Case Tag2
                            Case "ITEMCANTIDAD"
                                ' A count of 0 removes the linked invoices from this invoice
                                ' entirely.
                                If CInt(cValor) = 0 Then
                                    xtcomprobante.arrayComprobantesAsociados = Nothing
                                Else
                                    ' The array is sized from the count. "1" gives one slot, at
                                    ' index 0.
                                    Dim ComprobantesAsociados(CInt(cValor) - 1) As turismoTest.ComprobanteAsociadoType
                                    xtcomprobante.arrayComprobantesAsociados = ComprobantesAsociados
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtcomprobante.arrayComprobantesAsociados(ITEM) = New turismoTest.ComprobanteAsociadoType
                                    Next
                                End If
                            Case Else
                                ' This is the same NO to Specified redirect as the other
                                ' collections.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                        Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The name is resolved against the test linked-invoice type,
                                ' ignoring case.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismoTest.ComprobanteAsociadoType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' This is the same conversion table as the other collections.
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtcomprobante.arrayComprobantesAsociados(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtcomprobante.arrayComprobantesAsociados(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtcomprobante.arrayComprobantesAsociados(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' Amounts follow the fixed en-US rules.
                                        Propiedad.SetValue(xtcomprobante.arrayComprobantesAsociados(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Dates must be the eight digits in year, month, day
                                        ' order. Any other form throws and becomes error 199.
                                        Propiedad.SetValue(xtcomprobante.arrayComprobantesAsociados(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        ' The Boolean field on the chosen linked invoice follows
                                        ' the same true-token list.
                                        Propiedad.SetValue(xtcomprobante.arrayComprobantesAsociados(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Raw text is assigned unchanged. Only string properties
                                        ' accept it.
                                        Propiedad.SetValue(xtcomprobante.arrayComprobantesAsociados(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' This field takes a CodigoTipoAutorizacionSimpleType value, which the string
                    ' fallback below could not assign. cValor is not uppercased here, so only an
                    ' uppercase "E" selects E. Any other value, including "e" or empty, gives A.
                    Case "codigoTipoAutorizacion".ToUpper
                        Select Case cValor
                            Case "a".ToUpper
                                ' Nothing in this case can throw, so a call that reaches it always
                                ' returns True, whatever cValor holds. Neither Tag2 nor nIndice is
                                ' read here.
                                xtcomprobante.codigoTipoAutorizacion = turismoTest.CodigoTipoAutorizacionSimpleType.A
                            Case "e".ToUpper
                                xtcomprobante.codigoTipoAutorizacion = turismoTest.CodigoTipoAutorizacionSimpleType.E
                            Case Else
                                xtcomprobante.codigoTipoAutorizacion = turismoTest.CodigoTipoAutorizacionSimpleType.A
                        End Select
                    ' This field is matched by its exact path before the generic lookup, so it
                    ' never goes through the NO redirect or the conversion table.
                    Case "cancelaEnMismaMonedaExtranjera".ToUpper
                        ' The Specified flag is raised first and then dropped unless the value is
                        ' exactly "S" or "N" in uppercase. Lowercase or other values leave the
                        ' field out of the invoice instead of failing.
                        xtcomprobante.cancelaEnMismaMonedaExtranjeraSpecified = True
                        Select Case cValor
                            Case "S".ToUpper
                                ' The S and N values come from the test SiNoSimpleType enum, which
                                ' the plain string fallback could not assign.
                                xtcomprobante.cancelaEnMismaMonedaExtranjera = turismoTest.SiNoSimpleType.S
                            Case "N".ToUpper
                                xtcomprobante.cancelaEnMismaMonedaExtranjera = turismoTest.SiNoSimpleType.N
                            Case Else
                                ' The call still returns True, because nothing here throws. Only
                                ' the lowered flag shows that the value was not kept.
                                xtcomprobante.cancelaEnMismaMonedaExtranjeraSpecified = False
                        End Select
                    Case Else
                        ' Top-level invoice fields are named by Tag1 alone. nIndice and any later
                        ' tags are ignored. The same NO to Specified redirect applies here.
                        If Microsoft.VisualBasic.Right(Tag1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' For a top-level name ending in NO with a yes/no token, as in "XNO"
                            ' with "1", Tag1 becomes "Xspecified" and the value becomes F, which
                            ' stores False.
                            Tag1 = Tag1.Trim
                            Tag1 = Tag1.Substring(0, Tag1.Length - 2)
                            Tag1 = Tag1 + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' The lookup ignores case. An unknown name leads to error 199.
                        Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismoTest.ComprobanteType).GetProperty(Tag1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                        ' The property is looked up on the test invoice itself, not on an element,
                        ' so nIndice plays no part.
                        Select Case Propiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' Integer fields use CLng, CInt or CShort. These follow the
                                ' machine's culture and round fractions, unlike the fixed en-US
                                ' decimal parse.
                                Propiedad.SetValue(xtcomprobante, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                Propiedad.SetValue(xtcomprobante, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                Propiedad.SetValue(xtcomprobante, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                ' Amounts use en-US rules with a dot as the decimal separator, as
                                ' in the collections.
                                Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                ' "100.5" stores 100.5 whatever the machine's culture.
                                Propiedad.SetValue(xtcomprobante, Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                            Case "SYSTEM.DATETIME"
                                ' Dates must be eight digits in year, month, day order.
                                Propiedad.SetValue(xtcomprobante, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                ' The default False means any unlisted token, such as "TRUE" or
                                ' "S", stores False.
                                Dim uSalida As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    uSalida = True
                                End If
                                ' The top-level Boolean is written directly on the test invoice.
                                Propiedad.SetValue(xtcomprobante, uSalida, Nothing)
                            Case Else
                                ' Only string properties accept this. Other types fail with error
                                ' 199.
                                Propiedad.SetValue(xtcomprobante, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' The message joins the tags with no separators, followed by nIndice. After a NO
                ' redirect it shows the rewritten name ending in "specified", not the name the
                ' caller sent.
                Me.iUltimoNumeroError = 199
                ' For example, a failed write of "Items.Precio" with nIndice 3 gives the exception
                ' text followed by " error propiedadITEMSPRECIO3". The tags appear uppercased
                ' because of the earlier ToUpper.
                Me.strUltimoMensajeError = ex.Message & " error propiedad" & Tag1 & Tag2 & Tag3 & Tag4 & nIndice.ToString
                ' Nothing written before the exception is rolled back.
                Return False
            End Try
        Else
            ' The production branch repeats the test branch step for step, on the turismo types
            ' and the production invoice. A change to one branch needs the same change in the
            ' other.
            Try
                ' The production invoice is filled here. The test invoice is left untouched in
                ' this branch.
                Select Case Tag1
                    Case "arrayDatosAdicionales".ToUpper, "DatosAdicionales".ToUpper
                        ' As in test mode, the one-slot placeholder is empty until ITEMCANTIDAD
                        ' creates real elements.
                        If xtRealcomprobante.arrayDatosAdicionales Is Nothing Then
                            Dim DatosAdicionales(0) As turismo.TipoDatoAdicionalType
                            xtRealcomprobante.arrayDatosAdicionales = DatosAdicionales
                        End If
                        Select Case Tag2
                            ' Resizing discards loaded data, and 0 removes the collection.
                            Case "ITEMCANTIDAD"
                                ' Counting works as in test mode. "0" removes the collection, and
                                ' any other whole number rebuilds it with new empty elements.
                                If CInt(cValor) = 0 Then
                                    xtRealcomprobante.arrayDatosAdicionales = Nothing
                                Else
                                    ' The upper bound is the count minus one, so "4" gives slots 0
                                    ' to 3.
                                    Dim DatosAdicionales(CInt(cValor) - 1) As turismo.TipoDatoAdicionalType
                                    xtRealcomprobante.arrayDatosAdicionales = DatosAdicionales
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        ' Each slot gets a separate new production element.
                                        xtRealcomprobante.arrayDatosAdicionales(ITEM) = New turismo.TipoDatoAdicionalType
                                    Next
                                End If
                            Case Else
                                ' A name ending in NO with a yes/no value sets the Specified flag,
                                ' inverted.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                    Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    ' This trim has the same purpose as in test mode. Spaces left
                                    ' next to a dot are removed only on the redirect path.
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Names are resolved against the production type. A name the test
                                ' type has but this type lacks fails only in this mode.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismo.TipoDatoAdicionalType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' The conversion table is the same as in test mode.
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtRealcomprobante.arrayDatosAdicionales(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtRealcomprobante.arrayDatosAdicionales(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtRealcomprobante.arrayDatosAdicionales(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        ' Amounts use en-US rules with a dot as the decimal
                                        ' separator.
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        Propiedad.SetValue(xtRealcomprobante.arrayDatosAdicionales(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Dates are parsed with the exact eight-digit pattern.
                                        Propiedad.SetValue(xtRealcomprobante.arrayDatosAdicionales(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        ' The same true-token list applies.
                                        Propiedad.SetValue(xtRealcomprobante.arrayDatosAdicionales(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Raw text is assigned unchanged.
                                        Propiedad.SetValue(xtRealcomprobante.arrayDatosAdicionales(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Payment methods in production follow the same rules.
                    Case "arrayFormasPago".ToUpper, "FormasPago".ToUpper
                        If xtRealcomprobante.arrayFormasPago Is Nothing Then
                            ' The production payment placeholder has one slot holding Nothing.
                            Dim FormasPago(0) As turismo.FormaPagoType
                            xtRealcomprobante.arrayFormasPago = FormasPago
                        End If
                        Select Case Tag2
                            Case "ITEMCANTIDAD"
                                ' A count of 0 drops all production payment methods.
                                If CInt(cValor) = 0 Then
                                    xtRealcomprobante.arrayFormasPago = Nothing
                                Else
                                    Dim FormasPago(CInt(cValor) - 1) As turismo.FormaPagoType
                                    xtRealcomprobante.arrayFormasPago = FormasPago
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtRealcomprobante.arrayFormasPago(ITEM) = New turismo.FormaPagoType
                                    Next
                                End If
                            Case Else
                                ' Production payment fields follow the same NO redirect.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                    Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup runs against the production payment type.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismo.FormaPagoType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' Conversion follows the declared type, as in test mode.
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtRealcomprobante.arrayFormasPago(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtRealcomprobante.arrayFormasPago(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtRealcomprobante.arrayFormasPago(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' Amounts use the fixed en-US rules.
                                        Propiedad.SetValue(xtRealcomprobante.arrayFormasPago(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        Propiedad.SetValue(xtRealcomprobante.arrayFormasPago(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            ' True only for VERDADERO, V, T or 1.
                                            uSalida = True
                                        End If
                                        Propiedad.SetValue(xtRealcomprobante.arrayFormasPago(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Only string properties accept raw text.
                                        Propiedad.SetValue(xtRealcomprobante.arrayFormasPago(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Line items in production follow the same rules. Send the count before the
                    ' fields.
                    Case "arrayItems".ToUpper, "Items".ToUpper
                        If xtRealcomprobante.arrayItems Is Nothing Then
                            ' The production item placeholder has one slot holding Nothing.
                            Dim Items(0) As turismo.ItemType
                            xtRealcomprobante.arrayItems = Items
                        End If
                        Select Case Tag2
                            Case "ITEMCANTIDAD"
                                ' A count of 0 removes the production items, and the next item
                                ' field write recreates the placeholder.
                                If CInt(cValor) = 0 Then
                                    xtRealcomprobante.arrayItems = Nothing
                                Else
                                    Dim Items(CInt(cValor) - 1) As turismo.ItemType
                                    xtRealcomprobante.arrayItems = Items
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        ' After the count, each production item slot holds its own
                                        ' empty item.
                                        xtRealcomprobante.arrayItems(ITEM) = New turismo.ItemType
                                    Next
                                End If
                            Case Else
                                ' Production item fields follow the same NO redirect.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                    Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup runs against the production item type.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismo.ItemType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                ' This is the same conversion table as the other collections.
                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtRealcomprobante.arrayItems(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtRealcomprobante.arrayItems(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtRealcomprobante.arrayItems(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' Amounts use the fixed en-US rules.
                                        Propiedad.SetValue(xtRealcomprobante.arrayItems(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        Propiedad.SetValue(xtRealcomprobante.arrayItems(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        ' The Boolean is written to the production item chosen by
                                        ' nIndice.
                                        Propiedad.SetValue(xtRealcomprobante.arrayItems(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Raw text suits only string properties.
                                        Propiedad.SetValue(xtRealcomprobante.arrayItems(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Other taxes in production follow the same rules.
                    Case "arrayOtrosTributos".ToUpper, "OtrosTributos".ToUpper
                        If xtRealcomprobante.arrayOtrosTributos Is Nothing Then
                            ' The production tax placeholder has one slot holding Nothing.
                            Dim OtrosTributos(0) As turismo.OtroTributoType
                            xtRealcomprobante.arrayOtrosTributos = OtrosTributos
                        End If
                        Select Case Tag2
                            Case "ITEMCANTIDAD"
                                ' A count that is not a whole number throws and leaves the
                                ' production taxes unchanged.
                                If CInt(cValor) = 0 Then
                                    xtRealcomprobante.arrayOtrosTributos = Nothing
                                Else
                                    Dim OtrosTributos(CInt(cValor) - 1) As turismo.OtroTributoType
                                    xtRealcomprobante.arrayOtrosTributos = OtrosTributos
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtRealcomprobante.arrayOtrosTributos(ITEM) = New turismo.OtroTributoType
                                    Next
                                End If
                            Case Else
                                ' The same NO redirect applies.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                    Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup runs against the production tax type.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismo.OtroTributoType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtRealcomprobante.arrayOtrosTributos(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtRealcomprobante.arrayOtrosTributos(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtRealcomprobante.arrayOtrosTributos(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' Amounts use the fixed en-US rules.
                                        Propiedad.SetValue(xtRealcomprobante.arrayOtrosTributos(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        Propiedad.SetValue(xtRealcomprobante.arrayOtrosTributos(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        Propiedad.SetValue(xtRealcomprobante.arrayOtrosTributos(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Raw text suits only string properties.
                                        Propiedad.SetValue(xtRealcomprobante.arrayOtrosTributos(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' VAT subtotals in production follow the same rules.
                    Case "arraySubtotalesIVA".ToUpper, "SubtotalesIVA".ToUpper
                        If xtRealcomprobante.arraySubtotalesIVA Is Nothing Then
                            ' The production VAT subtotal placeholder has one slot holding
                            ' Nothing.
                            Dim SubtotalesIVA(0) As turismo.SubtotalIVAType
                            xtRealcomprobante.arraySubtotalesIVA = SubtotalesIVA
                        End If
                        Select Case Tag2
                            Case "ITEMCANTIDAD"
                                ' A count of 0 removes the production VAT subtotals.
                                If CInt(cValor) = 0 Then
                                    xtRealcomprobante.arraySubtotalesIVA = Nothing
                                Else
                                    Dim SubtotalesIVA(CInt(cValor) - 1) As turismo.SubtotalIVAType
                                    xtRealcomprobante.arraySubtotalesIVA = SubtotalesIVA
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtRealcomprobante.arraySubtotalesIVA(ITEM) = New turismo.SubtotalIVAType
                                    Next
                                End If
                            Case Else
                                ' The same NO redirect applies.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                        Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup runs against the production VAT subtotal type.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismo.SubtotalIVAType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtRealcomprobante.arraySubtotalesIVA(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtRealcomprobante.arraySubtotalesIVA(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtRealcomprobante.arraySubtotalesIVA(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' Amounts use the fixed en-US rules.
                                        Propiedad.SetValue(xtRealcomprobante.arraySubtotalesIVA(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        Propiedad.SetValue(xtRealcomprobante.arraySubtotalesIVA(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        Propiedad.SetValue(xtRealcomprobante.arraySubtotalesIVA(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Raw text suits only string properties.
                                        Propiedad.SetValue(xtRealcomprobante.arraySubtotalesIVA(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' Linked invoices in production follow the same rules.
                    Case "arrayComprobantesAsociados".ToUpper, "ComprobantesAsociados".ToUpper
                        If xtRealcomprobante.arrayComprobantesAsociados Is Nothing Then
                            ' The production linked-invoice placeholder has one slot holding
                            ' Nothing.
                            Dim ComprobantesAsociados(0) As turismo.ComprobanteAsociadoType
                            xtRealcomprobante.arrayComprobantesAsociados = ComprobantesAsociados
                        End If
                        Select Case Tag2
                            Case "ITEMCANTIDAD"
                                ' A count of 0 removes the production linked invoices.
                                If CInt(cValor) = 0 Then
                                    xtRealcomprobante.arrayComprobantesAsociados = Nothing
                                Else
                                    Dim ComprobantesAsociados(CInt(cValor) - 1) As turismo.ComprobanteAsociadoType
                                    xtRealcomprobante.arrayComprobantesAsociados = ComprobantesAsociados
                                    For ITEM As Integer = 0 To CInt(cValor) - 1
                                        xtRealcomprobante.arrayComprobantesAsociados(ITEM) = New turismo.ComprobanteAsociadoType
                                    Next
                                End If
                            Case Else
                                ' The same NO redirect applies.
                                If Microsoft.VisualBasic.Right(Tag2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                        Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    Tag2 = Tag2.Trim
                                    Tag2 = Tag2.Substring(0, Tag2.Length - 2)
                                    Tag2 = Tag2 + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup runs against the production linked-invoice type.
                                Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismo.ComprobanteAsociadoType).GetProperty(Tag2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                                Select Case Propiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        Propiedad.SetValue(xtRealcomprobante.arrayComprobantesAsociados(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        Propiedad.SetValue(xtRealcomprobante.arrayComprobantesAsociados(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        Propiedad.SetValue(xtRealcomprobante.arrayComprobantesAsociados(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                        ' Amounts use the fixed en-US rules.
                                        Propiedad.SetValue(xtRealcomprobante.arrayComprobantesAsociados(nIndice), Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        Propiedad.SetValue(xtRealcomprobante.arrayComprobantesAsociados(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim uSalida As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            uSalida = True
                                        End If
                                        Propiedad.SetValue(xtRealcomprobante.arrayComprobantesAsociados(nIndice), uSalida, Nothing)
                                    Case Else
                                        ' Raw text suits only string properties.
                                        Propiedad.SetValue(xtRealcomprobante.arrayComprobantesAsociados(nIndice), cValor, Nothing)
                                End Select
                        End Select

                    ' The authorization type is handled by this dedicated case in production too,
                    ' because it is an enum that the string fallback cannot assign.
                    Case "codigoTipoAutorizacion".ToUpper
                        ' Only an uppercase "E" selects E. Everything else gives A.
                        Select Case cValor
                            Case "a".ToUpper
                                ' The A and E values here come from the production enum, not the
                                ' test one.
                                xtRealcomprobante.codigoTipoAutorizacion = turismo.CodigoTipoAutorizacionSimpleType.A
                            Case "e".ToUpper
                                xtRealcomprobante.codigoTipoAutorizacion = turismo.CodigoTipoAutorizacionSimpleType.E
                            Case Else
                                xtRealcomprobante.codigoTipoAutorizacion = turismo.CodigoTipoAutorizacionSimpleType.A
                        End Select
                    ' As in test mode, this case cannot throw and always lets the call return
                    ' True.
                    Case "cancelaEnMismaMonedaExtranjera".ToUpper
                        ' The field stays in the invoice only for an exact uppercase "S" or "N".
                        xtRealcomprobante.cancelaEnMismaMonedaExtranjeraSpecified = True
                        Select Case cValor
                            Case "S".ToUpper
                                xtRealcomprobante.cancelaEnMismaMonedaExtranjera = turismo.SiNoSimpleType.S
                            Case "N".ToUpper
                                xtRealcomprobante.cancelaEnMismaMonedaExtranjera = turismo.SiNoSimpleType.N
                            Case Else
                                ' A lowercase "s", or any other value, leaves the production field
                                ' out of the invoice.
                                xtRealcomprobante.cancelaEnMismaMonedaExtranjeraSpecified = False
                        End Select
                    Case Else
                        ' Top-level fields ignore nIndice. A name ending in NO is redirected to
                        ' its Specified flag.
                        If Microsoft.VisualBasic.Right(Tag1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" _
                                Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' The trim, cut and suffix steps match the test branch. "XNO" becomes
                            ' "Xspecified".
                            Tag1 = Tag1.Trim
                            Tag1 = Tag1.Substring(0, Tag1.Length - 2)
                            Tag1 = Tag1 + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' The lookup runs against the production invoice type, using only the
                        ' first tag.
                        Dim Propiedad As System.Reflection.PropertyInfo = GetType(turismo.ComprobanteType).GetProperty(Tag1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                        ' This is the same conversion table as in test mode.
                        Select Case Propiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                Propiedad.SetValue(xtRealcomprobante, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                Propiedad.SetValue(xtRealcomprobante, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                Propiedad.SetValue(xtRealcomprobante, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                ' Amounts use en-US rules with a dot as the decimal separator.
                                Dim cinfo As CultureInfo = New CultureInfo("en-US", False)
                                ' "100.5" stores 100.5 whatever the machine's culture.
                                Propiedad.SetValue(xtRealcomprobante, Convert.ToDecimal(cValor, cinfo.NumberFormat), Nothing)
                            Case "SYSTEM.DATETIME"
                                ' Top-level dates use the same exact eight-digit pattern.
                                Propiedad.SetValue(xtRealcomprobante, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim uSalida As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    uSalida = True
                                End If
                                ' The top-level Boolean is written directly on the production
                                ' invoice.
                                Propiedad.SetValue(xtRealcomprobante, uSalida, Nothing)
                            Case Else
                                ' Only string properties accept the raw text.
                                Propiedad.SetValue(xtRealcomprobante, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' This is the same error code and message format as the test branch.
                Me.iUltimoNumeroError = 199
                Me.strUltimoMensajeError = ex.Message & " error propiedad" & Tag1 & Tag2 & Tag3 & Tag4 & nIndice.ToString
                ' Writes made before the failure stay on the production invoice.
                Return False
            End Try
        End If

        ' Every failure returns early, so reaching this line always means True. Read the error
        ' number and message only after a False result, because a success does not reset them.
        Return tCargarRet
    End Function

#End Region

End Class
