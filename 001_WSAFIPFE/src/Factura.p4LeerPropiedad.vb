Imports System.IO.File
Imports System.Net.Dns
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel

Imports MySql.Data.MySqlClient
Imports QRCoder


Partial Public Class Factura

#Region "Declaraciones Privadas"

#Region "Declaraciones de Padrón A5"

#End Region

#Region "Declaraciones de Padrón A4"

#End Region

#End Region


#Region "Funciones públicas"


#Region "Funciones a partir de Padrón A4"

    ''' <summary>
    ''' Reads one value from the stored registry response as text, addressed by a dotted path such
    ''' as "persona.domicilio.itemcantidad". nIndice is the zero-based position used for list
    ''' entries. A failure records error 199 and returns "", so callers must check
    ''' iUltimoNumeroError rather than the return value.
    ''' </summary>
    Public Function p4LeerPropiedad(cMetodo As String, cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As String

        ' The four segment holders start as "" so a path with fewer than four dotted parts leaves
        ' the later ones empty. An empty segment that reaches a reflection lookup names no
        ' property, and the call ends in error 199.
        Dim cItem As String = ""
        Dim cSubitem As String = ""
        Dim cDato As String = ""
        Dim cSubDato As String = ""
        Dim bResultado As Boolean = True

        ' The path is trimmed and uppercased, so the Case labels below must also be uppercased or
        ' they will never match. Reflection lookups then rely on IgnoreCase to find the real
        ' property names.
        cTexto = cTexto.Trim().ToUpper()
        Dim strResultado As String

        ' Like the trim of cTexto just above, this runs outside any Try. A Nothing path or method
        ' name therefore throws straight to the caller instead of being recorded as error 199.
        cMetodo = cMetodo.ToUpper()

        ' Only a lookup that completes assigns this variable. An unrecognised method name and any
        ' failing path both hand back this empty string.
        strResultado = ""

        ' The path splits into at most four segments. For example, "
        ' persona.domicilio.itemcantidad " gives cItem "PERSONA", cSubitem "DOMICILIO", cDato
        ' "ITEMCANTIDAD" and cSubDato "". Missing segments stay as "".
        Dim nPosPunto As Integer = cTexto.IndexOf(".")
        ' IndexOf finds the first dot. The text before it becomes the segment and the text after
        ' it is kept for the next split. For "persona." the segment is "PERSONA" and the remainder
        ' is "", so cSubitem ends up empty.
        If (nPosPunto >= 0) Then
            cItem = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            ' With no dot left, the whole remainder becomes the segment and cTexto is emptied, so
            ' each later split sees "" and yields "".
            cItem = cTexto
            cTexto = ""
        End If

        ' The second split follows the same rule. Spaces are trimmed only from the whole path, so
        ' "persona. domicilio" keeps " DOMICILIO" with its leading space, and that matches no Case
        ' label.
        nPosPunto = cTexto.IndexOf(".")
        If (nPosPunto >= 0) Then
            cSubitem = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cSubitem = cTexto
            cTexto = ""
        End If

        ' The third split gives cDato. It is either the reserved ITEMCANTIDAD or a property name
        ' of the list entry chosen by cSubitem.
        nPosPunto = cTexto.IndexOf(".")
        If (nPosPunto >= 0) Then
            cDato = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cDato = cTexto
            cTexto = ""
        End If

        ' A fourth segment lands in cSubDato, which only appears in the error message. With
        ' "a.b.c.d.e", cSubDato is "D" and "E" is dropped without any error.
        nPosPunto = cTexto.IndexOf(".")
        If (nPosPunto >= 0) Then
            cSubDato = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cSubDato = cTexto
            cTexto = ""
        End If
        ' A method name other than GETPERSONA or P1GETPERSONA returns "" and records no error.
        Select Case cMetodo

            ' The method name was uppercased above, so this match is case-insensitive for callers.
            Case "getPersona".ToUpper(), "p1getPersona".ToUpper()

                ' The test and production branches are mirror images that read different generated
                ' types. A change to one branch has to be repeated in the other.
                If Modo = modoFiscal.Test Then
                    ' Every lookup below reads xp4RespuestaTest, so it must already hold a
                    ' response. If it is Nothing, the first member access throws inside this Try,
                    ' and even a count query ends in error 199.
                    Try
                        ' The first segment picks the level. PERSONA drills into the person
                        ' record, and any other name is read as a property of the response object.
                        Select Case cItem

                            ' The label is uppercased because cItem was uppercased along with the
                            ' whole path. The same pattern repeats for every label below.
                            Case "persona".ToUpper

                                ' The second segment names one of the person's lists or
                                ' dependencia, and any other name is read as a plain persona
                                ' property. A two-segment path that names a list, such as
                                ' "persona.actividad", enters that list's case with an empty
                                ' cDato. It then fails with 199 instead of returning the list.
                                Select Case cSubitem

                                    Case "actividad".ToUpper

                                        ' cDato decides between the reserved count keyword and a
                                        ' property name on one entry of the actividad list.
                                        Select Case cDato

                                            ' ITEMCANTIDAD is a reserved third segment that
                                            ' returns the list length instead of a property. If
                                            ' the list is Nothing, the Length access throws and
                                            ' the call ends in error 199.
                                            Case "itemcantidad".ToUpper
                                                ' This is the array's Length, so an empty list gives
                                                ' "0" and then no nIndice is valid for it. For
                                                ' example, a count of "3" means nIndice 0, 1 and 2
                                                ' can be read.
                                                strResultado = xp4RespuestaTest.persona.actividad.Length.ToString

                                            Case Else

                                                ' Without IgnoreCase, the uppercased cDato would
                                                ' match no property. An unknown name makes
                                                ' GetProperty return Nothing, the next line then
                                                ' throws, and the call is reported as error 199.
                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.actividad).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                ' nIndice is zero-based. A value below zero, or at
                                                ' or above the ITEMCANTIDAD count, throws and
                                                ' becomes error 199.
                                                Dim value As Object = p1.GetValue(xp4RespuestaTest.persona.actividad(nIndice), Nothing)
                                                ' A property that holds Nothing also ends in error
                                                ' 199 here rather than returning "".
                                                strResultado = value.ToString()
                                        End Select

                                    ' categoria, domicilio, email, impuesto, regimen and relacion
                                    ' follow the same count-or-property pattern as actividad. Each
                                    ' one reflects over its own generated entry type from the test
                                    ' namespace.
                                    Case "categoria".ToUpper

                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4RespuestaTest.persona.categoria.Length.ToString

                                            Case Else

                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.categoria).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                ' The value comes back as Object and is turned into
                                                ' text by its own ToString. Numbers and dates are
                                                ' therefore formatted with the running thread's
                                                ' current culture, not a fixed format.
                                                Dim value As Object = p1.GetValue(xp4RespuestaTest.persona.categoria(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    Case "claveinactivaasociada".ToUpper

                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                ' This is counted the same way as the other lists.
                                                ' Each entry holds a single value, read below
                                                ' through Value.
                                                strResultado = xp4RespuestaTest.persona.claveInactivaAsociada.Length.ToString

                                            Case Else

                                                ' These entries are read through their Value member,
                                                ' not by reflection. Any third segment other than
                                                ' ITEMCANTIDAD returns the entry at nIndice.
                                                strResultado = xp4RespuestaTest.persona.claveInactivaAsociada(nIndice).Value.ToString()
                                        End Select

                                    Case "domicilio".ToUpper

                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                ' For "persona.domicilio.itemcantidad" this gives
                                                ' the number of domicilio entries as text. A caller
                                                ' loops nIndice from 0 up to, but not including,
                                                ' that number.
                                                strResultado = xp4RespuestaTest.persona.domicilio.Length.ToString

                                            Case Else

                                                ' With explicit flags, GetProperty sees nothing
                                                ' unless both Instance and Public are given.
                                                ' IgnoreCase then lets the uppercased segment match
                                                ' the property's mixed-case name.
                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.domicilio).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                     Reflection.BindingFlags.IgnoreCase Or
                                                                     Reflection.BindingFlags.Public)

                                                ' Only the entry at nIndice is read. To read one
                                                ' property from every domicilio entry, a caller
                                                ' first asks for ITEMCANTIDAD and then calls again
                                                ' once for each index.
                                                Dim value As Object = p1.GetValue(xp4RespuestaTest.persona.domicilio(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    Case "email".ToUpper
                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4RespuestaTest.persona.email.Length.ToString

                                            Case Else


                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.email).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                Dim value As Object = p1.GetValue(xp4RespuestaTest.persona.email(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    Case "impuesto".ToUpper
                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4RespuestaTest.persona.impuesto.Length.ToString

                                            Case Else


                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.impuesto).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                Dim value As Object = p1.GetValue(xp4RespuestaTest.persona.impuesto(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select


                                    Case "regimen".ToUpper
                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4RespuestaTest.persona.regimen.Length.ToString

                                            Case Else

                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.regimen).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                Dim value As Object = p1.GetValue(xp4RespuestaTest.persona.regimen(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select


                                    Case "relacion".ToUpper
                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4RespuestaTest.persona.relacion.Length.ToString

                                            Case Else


                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.relacion).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                Dim value As Object = p1.GetValue(xp4RespuestaTest.persona.relacion(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    ' dependencia is a single object rather than a list, so
                                    ' nIndice is ignored and ITEMCANTIDAD is not available. An
                                    ' ITEMCANTIDAD or empty third segment fails the property
                                    ' lookup and ends in error 199.
                                    Case "dependencia".ToUpper

                                        ' The lookup runs on the dependencia type with cDato, so a
                                        ' useful path has three segments, in the form
                                        ' "persona.dependencia.<property>".
                                        Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.dependencia).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                        ' Here the dependencia object itself is the target. If the
                                        ' response carries no dependencia, GetValue gets Nothing
                                        ' as the target of an instance property and throws, which
                                        ' ends in error 199.
                                        Dim value As Object = p1.GetValue(xp4RespuestaTest.persona.dependencia, Nothing)
                                        strResultado = value.ToString()
                                    ' A two-segment path such as "PERSONA.X" reads property X
                                    ' straight from persona. Any third segment is ignored on this
                                    ' path.
                                    Case Else


                                        ' camino general

                                        Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.persona).GetProperty(cSubitem, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                        ' The persona object is the target. A property with a
                                        ' simple value becomes its text, and if persona itself is
                                        ' Nothing the call ends in error 199.
                                        Dim value As Object = p1.GetValue(xp4RespuestaTest.persona, Nothing)
                                        strResultado = value.ToString()
                                End Select

                            ' When the first segment is not PERSONA, it names a property of the
                            ' response object itself, and the remaining segments are ignored.
                            Case Else
                                ' For example, a path with no dots puts the whole name into cItem
                                ' and reads that property of the response. An empty path gives an
                                ' empty name, which cannot be resolved and ends in error 199.
                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadronTest4.personaReturn).GetProperty(cItem, Reflection.BindingFlags.Instance Or
                                                                                   Reflection.BindingFlags.IgnoreCase Or
                                                                                   Reflection.BindingFlags.Public)

                                ' If no response has been stored, the target here is Nothing, so
                                ' GetValue throws and the failure is recorded as error 199.
                                Dim value As Object = p1.GetValue(xp4RespuestaTest, Nothing)
                                strResultado = value.ToString()
                        End Select
                    Catch ex As Exception
                        ' The path parts are appended with no separators. For
                        ' "persona.domicilio.itemcantidad" with nIndice 0, the message ends in "
                        ' error propiedadPERSONADOMICILIOITEMCANTIDAD0".
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message + " error propiedad" + cItem + cSubitem + cDato + cSubDato + nIndice.ToString()
                        bResultado = False
                    End Try
                Else
                    ' Production branch. It follows the same rules as the test branch above,
                    ' reading xp4Respuesta and the afipPadron4 types.
                    Try
                        ' Here xp4Respuesta must already hold a production response, because
                        ' nothing in this method fills it. The test response is never consulted in
                        ' this branch.
                        Select Case cItem

                            ' A path that works in test mode works here only if the afipPadron4
                            ' types expose the same property names as their test counterparts.
                            Case "persona".ToUpper

                                Select Case cSubitem

                                    Case "actividad".ToUpper

                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                ' The same counting rule applies: the Length of the
                                                ' production array, or "0" when it is empty. If the
                                                ' list itself is Nothing, the Length access throws
                                                ' and gives error 199.
                                                strResultado = xp4Respuesta.persona.actividad.Length.ToString

                                            Case Else

                                                ' If two public properties on the entry type
                                                ' differed only by case, IgnoreCase would make
                                                ' GetProperty throw AmbiguousMatchException, and
                                                ' that also lands in error 199.
                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.actividad).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                Dim value As Object = p1.GetValue(xp4Respuesta.persona.actividad(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    Case "categoria".ToUpper

                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4Respuesta.persona.categoria.Length.ToString

                                            Case Else

                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.categoria).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                ' For example, when ITEMCANTIDAD returns "2",
                                                ' nIndice 0 and 1 read the first and second
                                                ' categoria entries, and nIndice 2 throws and is
                                                ' recorded as error 199.
                                                Dim value As Object = p1.GetValue(xp4Respuesta.persona.categoria(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    Case "claveinactivaasociada".ToUpper

                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                ' This counts the production claveInactivaAsociada
                                                ' entries. The next case reads an entry's Value
                                                ' rather than using reflection.
                                                strResultado = xp4Respuesta.persona.claveInactivaAsociada.Length.ToString

                                            Case Else

                                                ' Any third segment reaches this read, even an empty
                                                ' one. So "persona.claveinactivaasociada" with
                                                ' nIndice 0 returns the first entry's value.
                                                strResultado = xp4Respuesta.persona.claveInactivaAsociada(nIndice).Value.ToString()
                                        End Select

                                    Case "domicilio".ToUpper

                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4Respuesta.persona.domicilio.Length.ToString

                                            Case Else

                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.domicilio).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                     Reflection.BindingFlags.IgnoreCase Or
                                                                     Reflection.BindingFlags.Public)

                                                ' The target is the production domicilio entry at
                                                ' nIndice, and the property name comes from cDato.
                                                ' The same indexing rules as the count above apply.
                                                Dim value As Object = p1.GetValue(xp4Respuesta.persona.domicilio(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    Case "email".ToUpper
                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4Respuesta.persona.email.Length.ToString

                                            Case Else


                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.email).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                Dim value As Object = p1.GetValue(xp4Respuesta.persona.email(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    Case "impuesto".ToUpper
                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4Respuesta.persona.impuesto.Length.ToString

                                            Case Else


                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.impuesto).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                ' A property whose value is itself an object comes
                                                ' back as that object's own ToString text. This
                                                ' method has no lookup step that reaches inside it.
                                                Dim value As Object = p1.GetValue(xp4Respuesta.persona.impuesto(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select


                                    Case "regimen".ToUpper
                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4Respuesta.persona.regimen.Length.ToString

                                            Case Else

                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.regimen).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                Dim value As Object = p1.GetValue(xp4Respuesta.persona.regimen(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select


                                    Case "relacion".ToUpper
                                        Select Case cDato

                                            Case "itemcantidad".ToUpper
                                                strResultado = xp4Respuesta.persona.relacion.Length.ToString

                                            Case Else


                                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.relacion).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                                Dim value As Object = p1.GetValue(xp4Respuesta.persona.relacion(nIndice), Nothing)
                                                strResultado = value.ToString()
                                        End Select

                                    Case "dependencia".ToUpper

                                        ' As in the test branch, dependencia is a single object,
                                        ' so nIndice is not used. The property name must come from
                                        ' the third segment.
                                        Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.dependencia).GetProperty(cDato, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                        ' A missing dependencia in the production response makes
                                        ' this GetValue throw, which ends in error 199.
                                        Dim value As Object = p1.GetValue(xp4Respuesta.persona.dependencia, Nothing)
                                        strResultado = value.ToString()
                                    ' This general path reads cSubitem directly from the
                                    ' production persona. Names that match one of the list cases
                                    ' above never reach this point.
                                    Case Else


                                        ' camino general

                                        Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.persona).GetProperty(cSubitem, Reflection.BindingFlags.Instance Or
                                                                           Reflection.BindingFlags.IgnoreCase Or
                                                                           Reflection.BindingFlags.Public)

                                        Dim value As Object = p1.GetValue(xp4Respuesta.persona, Nothing)
                                        strResultado = value.ToString()
                                End Select

                            Case Else
                                ' The response-level lookup uses the production personaReturn
                                ' type. Only the first segment is consulted, and the remaining
                                ' segments are ignored.
                                Dim p1 As System.Reflection.PropertyInfo = GetType(afipPadron4.personaReturn).GetProperty(cItem, Reflection.BindingFlags.Instance Or
                                                                                   Reflection.BindingFlags.IgnoreCase Or
                                                                                   Reflection.BindingFlags.Public)

                                Dim value As Object = p1.GetValue(xp4Respuesta, Nothing)
                                ' On success the error fields keep whatever an earlier call left
                                ' in them. Only the Catch blocks write iUltimoNumeroError and
                                ' strUltimoMensajeError.
                                strResultado = value.ToString()
                        End Select
                    Catch ex As Exception
                        ' Same error handling as in the test branch: code 199, with the path parts
                        ' appended to the exception text.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message + " error propiedad" + cItem + cSubitem + cDato + cSubDato + nIndice.ToString()
                        bResultado = False
                    End Try
                End If
        End Select

        ' On failure this is still "", because the assignment that threw never completed.
        Return strResultado

    End Function


#End Region


#End Region

End Class
