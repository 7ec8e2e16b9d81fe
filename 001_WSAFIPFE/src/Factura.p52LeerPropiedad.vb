Option Strict Off
Option Explicit On

Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.Xml
Imports WSAFIPFEC.AFIPww

Imports System.Security.Cryptography
Imports WSAFIPFEC.WSAFIPFEC
Imports System.ServiceModel
Imports System.Web.Script.Serialization
Imports System.Reflection


Partial Public Class Factura


#Region "Argentina"


    ''' <summary>
    ''' Reads one field of the last lookup result, addressed by a dotted path of up to four
    ''' segments, and returns it as text. The pseudo-segment ITEMCANTIDAD returns an array's Length
    ''' instead. Array elements are chosen by nIndice, counted from zero. On any failure inside the
    ''' lookup it returns "" and records error 199, so an empty result can mean either an empty
    ''' value or a failure.
    ''' </summary>
    Function p52LeerPropiedad(cMetodo As String, cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As String

        ' The four segment variables start as "" so that a path with fewer than four segments
        ' leaves the unused ones empty. They are upper-cased because cTexto was upper-cased before
        ' it was split, which is why every Case label below is compared in upper case.
        Dim object1 As String = ""
        Dim object2 As String = ""
        Dim objeto3 As String = ""
        ' Only the first three segments decide which value is read. The fourth segment is never
        ' used to select anything and appears only in strUltimoMensajeError when a read fails.
        Dim objeto4 As String = ""
        ' The path is upper-cased so that the upper-cased Case labels below can match it whatever
        ' casing the caller used. Trim only removes outer spaces, not spaces around dots. A
        ' Nothing path throws here, outside the Try blocks, so that error reaches the caller
        ' instead of being recorded as 199.
        cTexto = cTexto.Trim.ToUpper
        ' resultado is assigned only as the last step of a branch that succeeds. A method name
        ' that matches no Case, or any exception inside a Try, returns "".
        Dim resultado As String = ""
        ' cMetodo is upper-cased but not trimmed, so a method name with surrounding spaces matches
        ' no Case and the call returns "" without recording an error.
        cMetodo = cMetodo.ToUpper
        Dim blnFin As Boolean

        blnFin = True
        ' Peels off one segment per step, each time keeping the rest of the path for the next
        ' step. Example: "datosGenerales.domicilioFiscal.localidad" gives DATOSGENERALES,
        ' DOMICILIOFISCAL and LOCALIDAD, with the fourth segment left "". A path with no dot puts
        ' the whole text in object1 and leaves the other segments "".
        Dim inObjeto1 As Integer = cTexto.IndexOf(".")
        ' IndexOf returns -1 when there is no dot, which is why the test is >= 0. A leading dot,
        ' as in ".X", gives index 0. That leaves object1 "" and moves X into object2, and no named
        ' label matches an empty first segment.
        If inObjeto1 >= 0 Then
            object1 = cTexto.Substring(0, inObjeto1)
            ' Substring(inObjeto1 + 1) drops the dot itself. If the dot is the last character, the
            ' remainder is "". For example, "DATOSGENERALES." leaves object2 "", and the
            ' datosGenerales Case Else then looks up a property with an empty name.
            cTexto = cTexto.Substring(inObjeto1 + 1)
        Else
            object1 = cTexto
            ' Clearing cTexto makes each later IndexOf return -1, so every remaining segment
            ' becomes "".
            cTexto = ""
        End If

        ' This repeats the same step on the remainder. Consecutive dots are not collapsed: "A..B"
        ' gives object1 A, object2 "" and objeto3 B.
        inObjeto1 = cTexto.IndexOf(".")
        If inObjeto1 >= 0 Then
            object2 = cTexto.Substring(0, inObjeto1)
            cTexto = cTexto.Substring(inObjeto1 + 1)
        Else
            object2 = cTexto
            cTexto = ""
        End If

        ' The third segment is the property name that the nested branches look up on a section
        ' member or an array element.
        inObjeto1 = cTexto.IndexOf(".")
        If inObjeto1 >= 0 Then
            objeto3 = cTexto.Substring(0, inObjeto1)
            cTexto = cTexto.Substring(inObjeto1 + 1)
        Else
            objeto3 = cTexto
            cTexto = ""
        End If

        ' After the fourth segment, whatever is left in cTexto is ignored. "A.B.C.D.E" reads the
        ' same as "A.B.C.D".
        inObjeto1 = cTexto.IndexOf(".")
        ' After this step cTexto is not read again, so any text beyond a fourth dot is discarded.
        If inObjeto1 >= 0 Then
            objeto4 = cTexto.Substring(0, inObjeto1)
            cTexto = cTexto.Substring(inObjeto1 + 1)
        Else
            objeto4 = cTexto
            cTexto = ""
        End If


        ' objG receives the boxed value from PropertyInfo.GetValue. Only its ToString reaches the
        ' result. A number or date is therefore returned as its default ToString text, which uses
        ' the current culture for dates and decimals.
        Dim objG As Object

        ' Only the method names listed here read anything. Any other name skips both branches and
        ' returns "" with the error fields untouched.
        Select Case cMetodo
            ' Each label is upper-cased at run time, the same way as the input, so mixed-case
            ' spellings such as "getPersona_v2" still match. Any new label needs the same
            ' .ToUpper.
            Case "getPersona".ToUpper, "p1getPersona".ToUpper,
            "p5getpersona".ToUpper, "p52getpersona".ToUpper,
            "getPersona_v2".ToUpper
                ' The test and production branches mirror each other and read the same generated
                ' types (afipPadronTest5). A path added or changed in one branch must be repeated in
                ' the other, or that path will only work in one mode.
                If Modo = modoFiscal.Test Then
                    ' The first segment selects a section of the response, the second a member of
                    ' it, and the third a property of that member. Any segment not handled by name
                    ' falls to a Case Else that reads it as a property by reflection.
                    Try
                        ' Within one mode, the first segment alone picks the section. Names shared
                        ' between sections, such as IMPUESTO, resolve differently depending on
                        ' whether they follow DATOSMONOTRIBUTO or DATOSREGIMENGENERAL. Any member
                        ' access on xp52RespuestaTest that meets Nothing throws inside this Try
                        ' and is recorded as 199.
                        Select Case object1
                            ' In the datosGenerales section, dependencia and domicilioFiscal are
                            ' read as single objects, and caracterizacion is read as an array
                            ' indexed by nIndice.
                            Case "datosgenerales".ToUpper
                                Select Case object2
                                    ' Example: "datosGenerales.dependencia.X" reads property X of
                                    ' xp52RespuestaTest.datosGenerales.dependencia. If dependencia
                                    ' itself is Nothing, GetValue for an instance property on a
                                    ' Nothing target throws, and error 199 is recorded.
                                    Case "dependencia".ToUpper
                                        ' IgnoreCase lets the upper-cased segment find the
                                        ' property despite its real casing. If no property
                                        ' matches, or the segment is "", GetProperty returns
                                        ' Nothing, and the GetValue call throws into the Catch
                                        ' below.
                                        Dim info = GetType(afipPadronTest5.dependencia).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.datosGenerales.dependencia, Nothing)
                                        ' If the property value is Nothing, ToString throws and
                                        ' the call fails with error 199 rather than returning "".
                                        ' In that case resultado is still "" when the Catch runs.
                                        resultado = objG.ToString()
                                    ' This is the same single-object lookup, using the domicilio
                                    ' type against domicilioFiscal. nIndice is not used here.
                                    Case "domiciliofiscal".ToUpper
                                        Dim info = GetType(afipPadronTest5.domicilio).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.datosGenerales.domicilioFiscal, Nothing)
                                        resultado = objG.ToString()
                                    ' For this array member, the third segment either asks for the
                                    ' count or names a property of one element.
                                    Case "caracterizacion".ToUpper
                                        Select Case objeto3
                                            ' ITEMCANTIDAD is not a real property. It returns the
                                            ' element count, for example "3" for three elements.
                                            ' If the array itself is Nothing, Length throws and
                                            ' error 199 is recorded.
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.datosGenerales.caracterizacion.Length.ToString()
                                            ' Example: "datosGenerales.caracterizacion.X" with
                                            ' nIndice 1 reads property X of the second element.
                                            ' The property is looked up on the element type
                                            ' caracterizacion, not on the array.
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.caracterizacion).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' nIndice selects the element, counted from zero.
                                                ' For a 3-element array, only 0 to 2 are valid; any
                                                ' other index throws and is reported as error 199.
                                                objG = info.GetValue(xp52RespuestaTest.datosGenerales.caracterizacion(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case Else
                                        ' With only two segments, for example "datosGenerales.X",
                                        ' the second segment is read as a property of the section
                                        ' itself.
                                        Dim info = GetType(afipPadronTest5.datosGenerales).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' If the named property holds an object or an array
                                        ' instead of a simple value, the result is that value's
                                        ' ToString. For an array, that is its type name, not its
                                        ' contents.
                                        objG = info.GetValue(xp52RespuestaTest.datosGenerales, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' In the monotributo section, actividadMonotributista and
                            ' categoriaMonotributo are read as single objects, and
                            ' componenteDeSociedad and impuesto are read as arrays.
                            Case "datosmonotributo".ToUpper
                                Select Case object2
                                    ' actividadMonotributista is read as one actividad object, so
                                    ' nIndice has no effect on this path, unlike the actividad
                                    ' array in the regimen general section.
                                    Case "actividadmonotributista".ToUpper
                                        Dim info = GetType(afipPadronTest5.actividad).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.datosMonotributo.actividadMonotributista, Nothing)
                                        resultado = objG.ToString()
                                    ' The label is written in mixed case, but ToUpper turns it
                                    ' into CATEGORIAMONOTRIBUTO, which still matches the
                                    ' upper-cased segment.
                                    Case "categoriaMonotributo".ToUpper
                                        Dim info = GetType(afipPadronTest5.categoria).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.datosMonotributo.categoriaMonotributo, Nothing)
                                        resultado = objG.ToString()
                                    ' componenteDeSociedad elements are looked up on the relacion
                                    ' type. "datosMonotributo.componenteDeSociedad.ITEMCANTIDAD"
                                    ' returns the element count and ignores nIndice.
                                    Case "componenteDeSociedad".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.datosMonotributo.componenteDeSociedad.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.relacion).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52RespuestaTest.datosMonotributo.componenteDeSociedad(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    ' This IMPUESTO label belongs to the monotributo section only.
                                    ' The label of the same name below is reached only when the
                                    ' first segment is DATOSREGIMENGENERAL.
                                    Case "impuesto".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.datosMonotributo.impuesto.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.impuesto).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52RespuestaTest.datosMonotributo.impuesto(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.datosMonotributo).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.datosMonotributo, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' In the regimen general section, categoriaAutonomo is read as a
                            ' single object, and regimen, actividad and impuesto are read as
                            ' arrays indexed by nIndice.
                            Case "datosregimenGeneral".ToUpper
                                Select Case object2
                                    ' categoriaAutonomo is read with the same categoria type used
                                    ' for categoriaMonotributo, so the same property names apply
                                    ' to both.
                                    Case "categoriaautonomo".ToUpper
                                        Dim info = GetType(afipPadronTest5.categoria).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.datosRegimenGeneral.categoriaAutonomo, Nothing)
                                        resultado = objG.ToString()
                                    ' Example: with nIndice 0, "datosRegimenGeneral.regimen.X"
                                    ' reads X of the first regimen element, and
                                    ' "datosRegimenGeneral.regimen.ITEMCANTIDAD" returns how many
                                    ' elements there are.
                                    Case "regimen".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.datosRegimenGeneral.regimen.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.regimen).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52RespuestaTest.datosRegimenGeneral.regimen(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    ' Here actividad is an array and needs nIndice, whereas
                                    ' actividadMonotributista in the monotributo section is a
                                    ' single object.
                                    Case "actividad".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.datosRegimenGeneral.actividad.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.actividad).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52RespuestaTest.datosRegimenGeneral.actividad(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case "impuesto".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.datosRegimenGeneral.impuesto.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.impuesto).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52RespuestaTest.datosRegimenGeneral.impuesto(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.datosMonotributo).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.datosMonotributo, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' The three error sections share one shape: an error array, with count
                            ' and element access, and other members read by reflection.
                            Case "errorConstancia".ToUpper
                                Select Case object2
                                    ' Error with brackets is the escaped keyword Error, needed to
                                    ' reach the member named "error".
                                    Case "error".ToUpper
                                        ' Example: "errorConstancia.error.ITEMCANTIDAD" returns
                                        ' the number of entries. A caller can loop nIndice from 0
                                        ' to that count minus one to read each entry.
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.errorConstancia.[error].Length.ToString()
                                            Case Else
                                                ' Error lists are not searched by property. Any
                                                ' third segment other than ITEMCANTIDAD, including
                                                ' "", returns element nIndice converted with
                                                ' ToString. For example, "errorConstancia.error"
                                                ' with index 0 returns the first entry.
                                                resultado = xp52RespuestaTest.errorConstancia.[error](nIndice).ToString
                                        End Select
                                    Case Else
                                        ' Any second segment other than ERROR is read as a
                                        ' property of errorConstancia itself, and the third
                                        ' segment is ignored.
                                        Dim info = GetType(afipPadronTest5.errorConstancia).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.errorConstancia, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' This has the same shape as errorConstancia, applied to
                            ' errorMonotributo.
                            Case "errorMonotributo".ToUpper
                                Select Case object2
                                    Case "error".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.errorMonotributo.[error].Length.ToString()
                                            Case Else
                                                resultado = xp52RespuestaTest.errorMonotributo.[error](nIndice).ToString
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.errorMonotributo).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.errorMonotributo, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' This has the same shape again, applied to errorRegimenGeneral.
                            Case "errorregimenGeneral".ToUpper
                                Select Case object2
                                    Case "error".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52RespuestaTest.errorRegimenGeneral.[error].Length.ToString()
                                            Case Else
                                                resultado = xp52RespuestaTest.errorRegimenGeneral.[error](nIndice).ToString
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.errorRegimenGeneral).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52RespuestaTest.errorRegimenGeneral, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            Case Else
                                ' A single-segment path reads a top-level property of the
                                ' response. For example, "errorConstancia" alone lands in the Case
                                ' Else below, not here.
                                Dim info = GetType(afipPadronTest5.personaReturn).GetProperty(object1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                ' A first segment that matches no label is always read as a
                                ' property of the whole response, and later segments are ignored.
                                ' For example, "X.Y.Z" reads only X.
                                objG = info.GetValue(xp52RespuestaTest, Nothing)
                                resultado = objG.ToString()
                        End Select
                    Catch ex As Exception
                        ' 199 is the only error number this method sets. A successful read leaves
                        ' iUltimoNumeroError and strUltimoMensajeError as they were, so they keep
                        ' whatever an earlier call set.
                        iUltimoNumeroError = 199
                        ' The path segments and the index are appended with no separators. For
                        ' example, a failed read of "datosGenerales.domicilioFiscal.localidad" at
                        ' index 0 ends the message with "error
                        ' propiedadDATOSGENERALESDOMICILIOFISCALLOCALIDAD0".
                        strUltimoMensajeError = ex.Message & " error propiedad" & object1 & object2 & objeto3 & objeto4 & nIndice.ToString
                        ' ex.Message depends on where the read failed. An index outside the array
                        ' raises an index error, a property name that matches nothing leaves info
                        ' as Nothing, and a Nothing section or element fails on access.
                        blnFin = False
                    End Try
                Else
                    ' Same resolution as the test branch, applied to the production response.
                    Try
                        ' This branch runs whenever Modo is anything other than modoFiscal.Test,
                        ' and it reads xp52Respuesta in place of xp52RespuestaTest. A Nothing
                        ' member on this response is caught and recorded the same way.
                        Select Case object1
                            Case "datosgenerales".ToUpper
                                Select Case object2
                                    ' This is the same single-object lookup as the test branch,
                                    ' applied to xp52Respuesta.datosGenerales.dependencia.
                                    Case "dependencia".ToUpper
                                        Dim info = GetType(afipPadronTest5.dependencia).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.datosGenerales.dependencia, Nothing)
                                        resultado = objG.ToString()
                                    Case "domiciliofiscal".ToUpper
                                        Dim info = GetType(afipPadronTest5.domicilio).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.datosGenerales.domicilioFiscal, Nothing)
                                        resultado = objG.ToString()
                                    ' The array and count handling matches the test branch.
                                    ' nIndice must lie between 0 and the count minus one.
                                    Case "caracterizacion".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.datosGenerales.caracterizacion.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.caracterizacion).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52Respuesta.datosGenerales.caracterizacion(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.datosGenerales).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.datosGenerales, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' The monotributo section uses the same member set and types as the
                            ' test branch.
                            Case "datosmonotributo".ToUpper
                                Select Case object2
                                    Case "actividadmonotributista".ToUpper
                                        Dim info = GetType(afipPadronTest5.actividad).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.datosMonotributo.actividadMonotributista, Nothing)
                                        resultado = objG.ToString()
                                    Case "categoriaMonotributo".ToUpper
                                        Dim info = GetType(afipPadronTest5.categoria).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.datosMonotributo.categoriaMonotributo, Nothing)
                                        resultado = objG.ToString()
                                    Case "componenteDeSociedad".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.datosMonotributo.componenteDeSociedad.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.relacion).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52Respuesta.datosMonotributo.componenteDeSociedad(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case "impuesto".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.datosMonotributo.impuesto.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.impuesto).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52Respuesta.datosMonotributo.impuesto(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.datosMonotributo).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.datosMonotributo, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' The regimen general section uses the same member set and types as
                            ' the test branch.
                            Case "datosregimenGeneral".ToUpper
                                Select Case object2
                                    Case "categoriaautonomo".ToUpper
                                        Dim info = GetType(afipPadronTest5.categoria).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.datosRegimenGeneral.categoriaAutonomo, Nothing)
                                        resultado = objG.ToString()
                                    Case "regimen".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.datosRegimenGeneral.regimen.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.regimen).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52Respuesta.datosRegimenGeneral.regimen(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case "actividad".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.datosRegimenGeneral.actividad.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.actividad).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52Respuesta.datosRegimenGeneral.actividad(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case "impuesto".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.datosRegimenGeneral.impuesto.Length.ToString()
                                            Case Else
                                                Dim info = GetType(afipPadronTest5.impuesto).GetProperty(objeto3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                objG = info.GetValue(xp52Respuesta.datosRegimenGeneral.impuesto(nIndice), Nothing)
                                                resultado = objG.ToString()
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.datosMonotributo).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.datosMonotributo, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' The error sections use the same layout as the test branch:
                            ' ITEMCANTIDAD for the count, and any other third segment for entry
                            ' nIndice.
                            Case "errorConstancia".ToUpper
                                Select Case object2
                                    Case "error".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.errorConstancia.[error].Length.ToString()
                                            Case Else
                                                resultado = xp52Respuesta.errorConstancia.[error](nIndice).ToString
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.errorConstancia).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.errorConstancia, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            Case "errorMonotributo".ToUpper
                                Select Case object2
                                    Case "error".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.errorMonotributo.[error].Length.ToString()
                                            Case Else
                                                resultado = xp52Respuesta.errorMonotributo.[error](nIndice).ToString
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.errorMonotributo).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.errorMonotributo, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            Case "errorregimenGeneral".ToUpper
                                Select Case object2
                                    Case "error".ToUpper
                                        Select Case objeto3
                                            Case "itemcantidad".ToUpper
                                                resultado = xp52Respuesta.errorRegimenGeneral.[error].Length.ToString()
                                            Case Else
                                                resultado = xp52Respuesta.errorRegimenGeneral.[error](nIndice).ToString
                                        End Select
                                    Case Else
                                        Dim info = GetType(afipPadronTest5.errorRegimenGeneral).GetProperty(object2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        objG = info.GetValue(xp52Respuesta.errorRegimenGeneral, Nothing)
                                        resultado = objG.ToString()
                                End Select
                            ' A first segment that matches no label reads a top-level property of
                            ' the production response, using the personaReturn type.
                            Case Else
                                Dim info = GetType(afipPadronTest5.personaReturn).GetProperty(object1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                objG = info.GetValue(xp52Respuesta, Nothing)
                                resultado = objG.ToString()
                        End Select
                    Catch ex As Exception
                        ' The failure is recorded exactly as in the test branch, so the message
                        ' does not show which mode was active.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & object1 & object2 & objeto3 & objeto4 & nIndice.ToString
                        blnFin = False
                    End Try
                End If
        End Select
        ' On failure this is still "". Callers must consult iUltimoNumeroError to tell a failed
        ' read from an empty value.
        Return resultado
    End Function
#End Region


End Class
