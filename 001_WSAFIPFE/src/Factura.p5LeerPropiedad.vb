Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.Web.Services.Protocols

Partial Public Class Factura



    ''' <summary>
    ''' Returns one value of the last lookup as text, addressed by a dotted path such as
    ''' "datosRegimenGeneral.impuesto.itemcantidad". cMetodo must be getPersona or p1getPersona in
    ''' any casing; any other name returns "". nIndice is the zero-based item for list paths. A
    ''' failed lookup returns "" and sets error 199. cMetodo and cTexto must not be Nothing: they
    ''' are used before the Try, so a null throws to the caller instead of setting error 199.
    ''' </summary>
    Public Function p5LeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String

        ' The four segment holders start as "" so that a path with fewer than four segments leaves
        ' the deeper ones empty. It also lets both Catch blocks join all four into the error
        ' message without a null check.
        Dim cParte1 As String = ""
        Dim cParte2 As String = ""
        Dim cParte3 As String = ""
        Dim cParte4 As String = ""

        ' Uppercasing makes the path case-insensitive. Every case label below is uppercased the
        ' same way, and the reflection lookups pass IgnoreCase, so an uppercased segment still
        ' finds a mixed-case property.
        cTexto = cTexto.Trim.ToUpper
        ' Stays "" when the method name doesn't match or a lookup throws. Every successful path
        ' returns directly.
        p5LeerPropiedad = ""
        ' Unlike cTexto, cMetodo is uppercased but not trimmed. A name with surrounding spaces,
        ' such as " getPersona", therefore matches neither literal below, and the function returns
        ' "" without setting any error code.
        cMetodo = cMetodo.ToUpper
        Dim lNoSigo As Boolean = True
        ' nPunto holds the position of the first dot in what is left of cTexto, and each of the
        ' four splits reuses it. IndexOf returns -1 when no dot is left, which sends that split to
        ' its Else branch.
        Dim nPunto As Integer

        ' Four identical splits each peel off one segment at the first dot. For example,
        ' "DATOSMONOTRIBUTO.IMPUESTO.ITEMCANTIDAD" gives cParte1 "DATOSMONOTRIBUTO", cParte2
        ' "IMPUESTO", cParte3 "ITEMCANTIDAD" and cParte4 "". Missing segments stay "". Anything
        ' after a fourth dot is left in cTexto and not read.
        nPunto = cTexto.IndexOf(".")
        ' Only the outer ends of the whole path were trimmed, so inner spaces stay in the
        ' segments. For example, "DATOSGENERALES . CUIT" yields "DATOSGENERALES " and " CUIT",
        ' which match no case label and reach a GetProperty call that finds nothing, ending in
        ' error 199.
        If nPunto >= 0 Then
            cParte1 = cTexto.Substring(0, nPunto)
            ' Substring(nPunto + 1) drops the dot itself. A trailing dot, as in "DATOSGENERALES.",
            ' leaves cTexto as "", so the next segment becomes "". A leading dot, as in
            ' ".IMPUESTO", makes cParte1 "".
            cTexto = cTexto.Substring(nPunto + 1)
        Else
            ' With no dot left, the whole remainder becomes the segment. cTexto is emptied so the
            ' later splits see "" and leave their segments empty instead of repeating this one.
            cParte1 = cTexto
            cTexto = ""
        End If

        ' The second split runs on the text after the first dot. Consecutive dots, as in "A..B",
        ' give cParte2 "" and cParte3 "B". An empty segment normally ends in a GetProperty("")
        ' that returns Nothing, and so in error 199.
        nPunto = cTexto.IndexOf(".")
        If nPunto >= 0 Then
            cParte2 = cTexto.Substring(0, nPunto)
            cTexto = cTexto.Substring(nPunto + 1)
        Else
            cParte2 = cTexto
            cTexto = ""
        End If

        ' For list paths, cParte3 holds either the reserved word ITEMCANTIDAD or the name of the
        ' field to read from the item selected by nIndice. For single objects it holds just the
        ' field name.
        nPunto = cTexto.IndexOf(".")
        If nPunto >= 0 Then
            cParte3 = cTexto.Substring(0, nPunto)
            cTexto = cTexto.Substring(nPunto + 1)
        Else
            cParte3 = cTexto
            cTexto = ""
        End If

        ' No Select below branches on cParte4; it appears only in the error message text. A
        ' successful read of "A.B.C.D" therefore returns the same value as "A.B.C".
        nPunto = cTexto.IndexOf(".")
        If nPunto >= 0 Then
            cParte4 = cTexto.Substring(0, nPunto)
            cTexto = cTexto.Substring(nPunto + 1)
        Else
            cParte4 = cTexto
            cTexto = ""
        End If

        ' The literals are uppercased so they compare equal to the uppercased cMetodo.
        If cMetodo = "getPersona".ToUpper OrElse cMetodo = "p1getPersona".ToUpper Then
            ' Test and production responses are instances of different generated types. Each
            ' branch therefore carries its own copy of the path table and must be kept in step
            ' with the other by hand.
            If Modo = modoFiscal.Test Then
                ' The branch depends on Modo at the moment of this call, not on which response
                ' object holds data. If xp5RespuestaTest is Nothing, or the response lacks a block
                ' such as datosMonotributo, the member access throws NullReferenceException inside
                ' this Try. That gives error 199 and "", just like an unknown field.
                Try
                    ' Both sides of each comparison are uppercased, so mixed-case literals such as
                    ' "datosregimenGeneral" still match.
                    Select Case cParte1
                        ' Each first-segment label names one block of the response. The nested
                        ' Select on cParte2 picks a sub-object or list inside that block, and
                        ' cParte3 names the field read from it.
                        Case "datosgenerales".ToUpper
                            ' dependencia and domicilioFiscal are single objects, so cParte3 names
                            ' the field directly and nIndice plays no part in either case.
                            Select Case cParte2
                                Case "dependencia".ToUpper
                                    ' The type passed to GetType must come from the same proxy
                                    ' namespace as the object read; GetValue on an object of
                                    ' another type throws TargetException. An unknown field name
                                    ' makes GetProperty return Nothing, and a field the service
                                    ' left empty makes valor Nothing. Either way the next line
                                    ' throws and the Catch reports error 199, so the caller cannot
                                    ' tell the two cases apart.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.dependencia).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.datosGenerales.dependencia, Nothing)
                                    ' GetValue with Nothing as the index argument reads an
                                    ' ordinary, non-indexed property. If the property is numeric
                                    ' or a date, ToString formats it with the thread's current
                                    ' culture.
                                    Return valor.ToString
                                Case "domiciliofiscal".ToUpper
                                    ' The property is domicilioFiscal but its object is of type
                                    ' domicilio. GetType must name the element type, not the
                                    ' property, or GetProperty searches the wrong class.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.domicilio).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.datosGenerales.domicilioFiscal, Nothing)
                                    Return valor.ToString
                                Case "caracterizacion".ToUpper
                                    ' caracterizacion is a list. The third segment either asks for
                                    ' its length or names a field of one item, so a path here
                                    ' needs all three segments.
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            ' ITEMCANTIDAD is a reserved third segment that
                                            ' returns the list length. For example, "3" for three
                                            ' items makes 0 to 2 the valid nIndice values. A list
                                            ' the response left as Nothing throws and gives error
                                            ' 199 rather than "0".
                                            Return xp5RespuestaTest.datosGenerales.caracterizacion.Length.ToString
                                        Case Else
                                            ' For example, "DATOSGENERALES.CARACTERIZACION.X" with
                                            ' nIndice 2 reads field X of the third item. If X is
                                            ' not a public instance property of that item type, v
                                            ' is Nothing and the next line throws.
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.caracterizacion).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            ' An nIndice outside 0 to Length-1 throws
                                            ' IndexOutOfRangeException, which the Catch turns into
                                            ' error 199.
                                            Dim valor = v.GetValue(xp5RespuestaTest.datosGenerales.caracterizacion(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case Else
                                    ' Any other second segment is read as a direct property of
                                    ' datosGenerales. A property that holds an object or an array
                                    ' returns its ToString, not its fields; nested entries need
                                    ' their own cases above.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.datosGenerales).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' For example, "DATOSGENERALES.X" reads property X of
                                    ' datosGenerales directly. A third segment, if one was given,
                                    ' is not looked at on this path.
                                    Dim valor = v.GetValue(xp5RespuestaTest.datosGenerales, Nothing)
                                    Return valor.ToString
                            End Select
                        ' The monotributo block holds two single objects (actividadMonotributista
                        ' and categoriaMonotributo) and three lists (actividad,
                        ' componenteDeSociedad and impuesto). Only the lists accept ITEMCANTIDAD.
                        Case "datosmonotributo".ToUpper
                            Select Case cParte2
                                Case "actividad".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            ' The count comes straight from the array Length. A
                                            ' list with zero items returns "0", and in that case
                                            ' any nIndice then fails with error 199.
                                            Return xp5RespuestaTest.datosMonotributo.actividad.Length.ToString
                                        Case Else
                                            ' The same afipPadronTest5.actividad type serves this
                                            ' list, actividadMonotributista and the regimen
                                            ' general actividad list, so a field name valid in one
                                            ' works in all three.
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.actividad).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5RespuestaTest.datosMonotributo.actividad(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case "actividadmonotributista".ToUpper
                                    ' actividadMonotributista holds a single actividad, not a
                                    ' list, so ITEMCANTIDAD does not apply here and nIndice is
                                    ' ignored.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.actividad).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.datosMonotributo.actividadMonotributista, Nothing)
                                    Return valor.ToString
                                ' The property named by cParte3 is read from the single categoria
                                ' object, with no index.
                                Case "categoriaMonotributo".ToUpper
                                    ' categoria is also the type of categoriaAutonomo under
                                    ' datosRegimenGeneral, so both paths accept the same field
                                    ' names.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.categoria).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.datosMonotributo.categoriaMonotributo, Nothing)
                                    Return valor.ToString
                                Case "componenteDeSociedad".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5RespuestaTest.datosMonotributo.componenteDeSociedad.Length.ToString
                                        Case Else
                                            ' The items of componenteDeSociedad are of type
                                            ' relacion, so cParte3 must name a property of
                                            ' relacion, not of a class named after the list.
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.relacion).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5RespuestaTest.datosMonotributo.componenteDeSociedad(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case "impuesto".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5RespuestaTest.datosMonotributo.impuesto.Length.ToString
                                        Case Else
                                            ' impuesto items have the same type here and under
                                            ' datosRegimenGeneral. The same third segment reads
                                            ' the same field from either block, but nIndice counts
                                            ' within the chosen list only.
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.impuesto).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5RespuestaTest.datosMonotributo.impuesto(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case Else
                                    ' A second segment that matches no case above reads a direct
                                    ' property of datosMonotributo, for example a plain value
                                    ' stored on the block itself. An empty second segment ends in
                                    ' error 199.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.datosMonotributo).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.datosMonotributo, Nothing)
                                    Return valor.ToString
                            End Select
                        ' The mixed-case literal is harmless because ToUpper turns it into
                        ' "DATOSREGIMENGENERAL".
                        Case "datosregimenGeneral".ToUpper
                            Select Case cParte2
                                Case "categoriaautonomo".ToUpper
                                    ' categoriaAutonomo is a single object, so cParte3 is read
                                    ' from it directly and nIndice is ignored.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.categoria).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.datosRegimenGeneral.categoriaAutonomo, Nothing)
                                    Return valor.ToString
                                Case "regimen".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            ' As in every list case, this count lets a caller loop
                                            ' nIndice from 0 to the returned value minus one,
                                            ' reading one field per call.
                                            Return xp5RespuestaTest.datosRegimenGeneral.regimen.Length.ToString
                                        Case Else
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.regimen).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5RespuestaTest.datosRegimenGeneral.regimen(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case "actividad".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5RespuestaTest.datosRegimenGeneral.actividad.Length.ToString
                                        Case Else
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.actividad).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            ' Each call repeats the GetProperty lookup and walks
                                            ' the response again from the top. Reading several
                                            ' fields of many items costs one reflection lookup per
                                            ' field per item.
                                            Dim valor = v.GetValue(xp5RespuestaTest.datosRegimenGeneral.actividad(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case "impuesto".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5RespuestaTest.datosRegimenGeneral.impuesto.Length.ToString
                                        Case Else
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.impuesto).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5RespuestaTest.datosRegimenGeneral.impuesto(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case Else
                                    ' The direct-property fallback mirrors the other blocks:
                                    ' "DATOSREGIMENGENERAL.X" reads X from datosRegimenGeneral
                                    ' itself.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.datosRegimenGeneral).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.datosRegimenGeneral, Nothing)
                                    Return valor.ToString
                            End Select
                        ' Each of the three error blocks has one list, error. ITEMCANTIDAD gives
                        ' its length, and any other third segment returns the whole item at
                        ' nIndice.
                        Case "errorConstancia".ToUpper
                            Select Case cParte2
                                Case "error".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            ' If the response has no errorConstancia block, which
                                            ' can happen when the lookup succeeded, this access
                                            ' throws and the caller gets error 199 instead of a
                                            ' count of zero.
                                            Return xp5RespuestaTest.errorConstancia.error.Length.ToString
                                        Case Else
                                            ' Error lists are converted item by item with no field
                                            ' lookup. Any third segment other than ITEMCANTIDAD,
                                            ' including an empty one, selects the item at nIndice,
                                            ' and its name is not checked.
                                            Return xp5RespuestaTest.errorConstancia.error(nIndice).ToString
                                    End Select
                                Case Else
                                    ' Any second segment other than ERROR reads a direct property
                                    ' of errorConstancia by name through reflection.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.errorConstancia).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.errorConstancia, Nothing)
                                    Return valor.ToString
                            End Select
                        Case "errorMonotributo".ToUpper
                            Select Case cParte2
                                Case "error".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5RespuestaTest.errorMonotributo.error.Length.ToString
                                        Case Else
                                            ' Same item-by-item conversion as the errorConstancia
                                            ' list: the third segment is not checked, and only
                                            ' nIndice selects the item.
                                            Return xp5RespuestaTest.errorMonotributo.error(nIndice).ToString
                                    End Select
                                Case Else
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.errorMonotributo).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.errorMonotributo, Nothing)
                                    Return valor.ToString
                            End Select
                        ' The label uppercases to "ERRORREGIMENGENERAL", so the path's first
                        ' segment may be written in any casing.
                        Case "errorregimenGeneral".ToUpper
                            Select Case cParte2
                                Case "error".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5RespuestaTest.errorRegimenGeneral.error.Length.ToString
                                        Case Else
                                            ' An nIndice below zero or at or past the length
                                            ' throws IndexOutOfRangeException, which the Catch
                                            ' reports as error 199.
                                            Return xp5RespuestaTest.errorRegimenGeneral.error(nIndice).ToString
                                    End Select
                                Case Else
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.errorRegimenGeneral).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5RespuestaTest.errorRegimenGeneral, Nothing)
                                    Return valor.ToString
                            End Select
                        Case Else
                            ' One-segment paths, and first segments not listed above, read a
                            ' top-level property of personaReturn.
                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadronTest5.personaReturn).GetProperty(cParte1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                            ' The object read here is the response root, so a one-segment path
                            ' such as "X" reads property X of xp5RespuestaTest itself.
                            Dim valor = v.GetValue(xp5RespuestaTest, Nothing)
                            Return valor.ToString
                    End Select
                Catch ex As Exception
                    ' The segments and index are appended without separators. For example, a
                    ' missing field in "datosGenerales.dependencia.X" with nIndice 0 appends "
                    ' error propiedadDATOSGENERALESDEPENDENCIAX0" to the exception message.
                    iUltimoNumeroError = 199
                    ' The error fields are written only in the two Catch blocks. A successful read
                    ' returns without touching them, so values left by an earlier failure are
                    ' still there after a later success.
                    strUltimoMensajeError = ex.Message + " error propiedad" + cParte1 + cParte2 + cParte3 + cParte4 + nIndice.ToString
                    lNoSigo = False
                End Try
            Else
                ' Production branch. The same path rules apply, using afipPadron5 types against
                ' xp5Respuesta.
                Try
                    ' The production table repeats the test labels except for two second segments:
                    ' DATOSGENERALES has no CARACTERIZACION case and DATOSMONOTRIBUTO has no
                    ' ACTIVIDAD case. Those paths fall to the direct-property branches below.
                    Select Case cParte1
                        Case "datosgenerales".ToUpper
                            Select Case cParte2
                                ' As in the test branch, dependencia is a single object, so
                                ' cParte3 names its field and nIndice is not used.
                                Case "dependencia".ToUpper
                                    ' As in the test branch, this type must be the afipPadron5 one
                                    ' that matches xp5Respuesta, or GetValue throws and error 199
                                    ' is reported.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.dependencia).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.datosGenerales.dependencia, Nothing)
                                    Return valor.ToString
                                Case "domiciliofiscal".ToUpper
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.domicilio).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.datosGenerales.domicilioFiscal, Nothing)
                                    Return valor.ToString
                                ' In this branch, "DATOSGENERALES.CARACTERIZACION.X" lands here
                                ' and reads the caracterizacion property itself, ignoring X and
                                ' nIndice. An array returns its type name from ToString, and
                                ' ITEMCANTIDAD is treated as an ordinary, unreached segment.
                                Case Else
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.datosGenerales).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.datosGenerales, Nothing)
                                    Return valor.ToString
                            End Select
                        Case "datosmonotributo".ToUpper
                            Select Case cParte2
                                ' actividadMonotributista is a single actividad object. Its field
                                ' is read directly, with no index.
                                Case "actividadmonotributista".ToUpper
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.actividad).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.datosMonotributo.actividadMonotributista, Nothing)
                                    Return valor.ToString
                                Case "categoriaMonotributo".ToUpper
                                    ' categoria is shared with categoriaAutonomo under
                                    ' datosRegimenGeneral, so the same field names work for both.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.categoria).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.datosMonotributo.categoriaMonotributo, Nothing)
                                    Return valor.ToString
                                ' componenteDeSociedad is a list: ITEMCANTIDAD returns its length,
                                ' and any other third segment reads that field from item nIndice.
                                Case "componenteDeSociedad".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5Respuesta.datosMonotributo.componenteDeSociedad.Length.ToString
                                        Case Else
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.relacion).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5Respuesta.datosMonotributo.componenteDeSociedad(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case "impuesto".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            ' The length comes straight from the array. An absent
                                            ' list throws and gives error 199 rather than "0".
                                            Return xp5Respuesta.datosMonotributo.impuesto.Length.ToString
                                        Case Else
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.impuesto).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5Respuesta.datosMonotributo.impuesto(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                ' With no ACTIVIDAD case in this branch,
                                ' "DATOSMONOTRIBUTO.ACTIVIDAD..." reaches here and reads the
                                ' actividad property as a whole. Its ToString is returned, not a
                                ' field of one item.
                                Case Else
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.datosMonotributo).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.datosMonotributo, Nothing)
                                    Return valor.ToString
                            End Select
                        Case "datosregimenGeneral".ToUpper
                            Select Case cParte2
                                Case "categoriaautonomo".ToUpper
                                    ' categoriaAutonomo is read without nIndice, as in the test
                                    ' branch.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.categoria).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.datosRegimenGeneral.categoriaAutonomo, Nothing)
                                    Return valor.ToString
                                Case "regimen".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5Respuesta.datosRegimenGeneral.regimen.Length.ToString
                                        Case Else
                                            ' For example, "DATOSREGIMENGENERAL.REGIMEN.X" with
                                            ' nIndice 0 reads field X of the first regimen item.
                                            ' An empty list makes any index fail with error 199.
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.regimen).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5Respuesta.datosRegimenGeneral.regimen(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case "actividad".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5Respuesta.datosRegimenGeneral.actividad.Length.ToString
                                        Case Else
                                            ' The actividad type is shared with
                                            ' actividadMonotributista, so the same field names
                                            ' apply to both.
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.actividad).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5Respuesta.datosRegimenGeneral.actividad(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case "impuesto".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5Respuesta.datosRegimenGeneral.impuesto.Length.ToString
                                        Case Else
                                            ' impuesto items have one type in both blocks, so
                                            ' cParte3 accepts the same names under
                                            ' DATOSMONOTRIBUTO and DATOSREGIMENGENERAL.
                                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.impuesto).GetProperty(cParte3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            Dim valor = v.GetValue(xp5Respuesta.datosRegimenGeneral.impuesto(nIndice), Nothing)
                                            Return valor.ToString
                                    End Select
                                Case Else
                                    ' Direct-property fallback for datosRegimenGeneral, matching
                                    ' the test branch.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.datosRegimenGeneral).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.datosRegimenGeneral, Nothing)
                                    Return valor.ToString
                            End Select
                        Case "errorConstancia".ToUpper
                            Select Case cParte2
                                Case "error".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            ' ITEMCANTIDAD returns the length of the
                                            ' errorConstancia error list as text.
                                            Return xp5Respuesta.errorConstancia.error.Length.ToString
                                        Case Else
                                            ' The item at nIndice is converted whole; an
                                            ' out-of-range index or a Nothing list gives error
                                            ' 199.
                                            Return xp5Respuesta.errorConstancia.error(nIndice).ToString
                                    End Select
                                Case Else
                                    ' Any second segment other than ERROR is looked up as a
                                    ' property of errorConstancia. An unknown name leaves v as
                                    ' Nothing, and GetValue then throws.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.errorConstancia).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.errorConstancia, Nothing)
                                    Return valor.ToString
                            End Select
                        Case "errorMonotributo".ToUpper
                            Select Case cParte2
                                Case "error".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            Return xp5Respuesta.errorMonotributo.error.Length.ToString
                                        Case Else
                                            ' The third segment is not checked; only nIndice
                                            ' chooses which error item is converted.
                                            Return xp5Respuesta.errorMonotributo.error(nIndice).ToString
                                    End Select
                                Case Else
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.errorMonotributo).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.errorMonotributo, Nothing)
                                    Return valor.ToString
                            End Select
                        Case "errorregimenGeneral".ToUpper
                            Select Case cParte2
                                Case "error".ToUpper
                                    Select Case cParte3
                                        Case "itemcantidad".ToUpper
                                            ' Returns the count of errorRegimenGeneral errors. As
                                            ' elsewhere, a response without this block throws and
                                            ' reports error 199.
                                            Return xp5Respuesta.errorRegimenGeneral.error.Length.ToString
                                        Case Else
                                            Return xp5Respuesta.errorRegimenGeneral.error(nIndice).ToString
                                    End Select
                                Case Else
                                    ' Reads a direct property of errorRegimenGeneral. An empty
                                    ' second segment finds no property and ends in error 199.
                                    Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.errorRegimenGeneral).GetProperty(cParte2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    Dim valor = v.GetValue(xp5Respuesta.errorRegimenGeneral, Nothing)
                                    Return valor.ToString
                            End Select
                        Case Else
                            ' A first segment that names no top-level property leaves v as
                            ' Nothing, so the next line throws and error 199 is reported.
                            Dim v As System.Reflection.PropertyInfo = GetType(afipPadron5.personaReturn).GetProperty(cParte1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                            ' A one-segment path reads the named property of the production
                            ' response root, xp5Respuesta.
                            Dim valor = v.GetValue(xp5Respuesta, Nothing)
                            Return valor.ToString
                    End Select
                Catch ex As Exception
                    ' Same error reporting as the test branch, so callers see code 199 whichever
                    ' service is active.
                    iUltimoNumeroError = 199
                    ' The message layout matches the test branch, with the segments and index run
                    ' together after " error propiedad". A caller that parses this text can treat
                    ' both modes alike.
                    strUltimoMensajeError = ex.Message + " error propiedad" + cParte1 + cParte2 + cParte3 + cParte4 + nIndice.ToString
                    lNoSigo = False
                End Try
            End If
        End If
    End Function
End Class
