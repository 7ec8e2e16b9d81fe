' Reads one value out of a web-service response object held in a field of Factura, addressed by a
' method name plus a dotted text path, and returns it as a string. rcVersion can hand the whole
' call to another reader first; otherwise the path is split into at most four upper-cased
' segments, and nested Select Case blocks walk them. At the leaves, case-insensitive reflection
' reads a property on an rcAFIPTest type or an rcAFIP type, chosen by Modo, and nIndice picks
' array elements. Exceptions inside each branch are caught, recorded in iUltimoNumeroError and
' strUltimoMensajeError, and leave the result empty.
Imports System.IO

Partial Public Class Factura


#Region "Funciones para poder acceder a los parametros de entrada y salida por su nombre como texto"

    ''' <summary>
    ''' Permite leer el valor de cualquier atributo SIMPLE o compuesto del objeto.
    ''' Dado el nombre de la propiedad y el método a la cual pertenece, lee el contenido en cualquier nivel.
    ''' </summary>
    ''' <param name="cMetodo">Búsqueda Objetos y propiedades dentro del método (insensible a mayúsculas)</param>
    ''' <param name="cTexto">Distintos niveles de objetos separados un punto (insensible a mayúsculas)</param>
    ''' <param name="cValor">Valor que va a cargar, por si es un archivo</param>
    ''' <param name="nIndice">Si es un array, indica el indice del array (comienzo 0)</param>
    ''' <param name="nSubIndice">Indice del subarray (comienzo cero)</param>
    Function rcLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String

        ' rcVersion values 1 and 2 hand the whole request to rhLeerPropiedad or raLeerPropiedad
        ' and return their result unchanged, so none of the parsing below runs for them. Any other
        ' value, including 0, falls through this Select and uses the reflection-based reader in
        ' the rest of this function.
        Select Case rcVersion
            Case 1
                Return Me.rhLeerPropiedad(cMetodo, cTexto, cValor, nIndice, nSubIndice)
            Case 2
                Return Me.raLeerPropiedad(cMetodo, cTexto, cValor, nIndice, nSubIndice)
        End Select


        ' Only a single period separates path levels. Whitespace around a segment is not removed,
        ' because only the whole path is trimmed. For example, "remito. viaje" yields a second
        ' segment " VIAJE" that matches no Case label.
        Const cSEPARADOR As String = "."

        Dim bLeerOK As Boolean

        'en base al texto
        Dim cTextoMetodoPropiedad1 As String = ""
        ' The four segments are filled left to right by the splitting steps below. Each one starts
        ' as "" and stays "" when the path has fewer levels. As a result, deeper Select Case
        ' blocks compare against an empty string rather than Nothing, and the error message can
        ' concatenate all four without a null check.
        Dim cTextoMetodoPropiedad2 As String = ""
        Dim cTextoMetodoPropiedad3 As String = ""
        Dim cTextoMetodoPropiedad4 As String = ""

        ' One PropertyInfo variable and one Object variable are reused by every reflection lookup
        ' below. Only the branch that actually runs assigns them, so their value after the Select
        ' has no meaning outside that branch.
        Dim objPropertyInfo As System.Reflection.PropertyInfo
        Dim numCase As Integer
        Dim valorPropiedad As Object = Nothing

        ' This holds the text that is finally returned. It stays "" for branches that only write a
        ' file (QR), for method names that match no Case, and when an exception is caught before
        ' any assignment. A caller therefore cannot tell an empty property value from a failed
        ' read without checking iUltimoNumeroError.
        Dim cNombre As String

        ' The path is trimmed and upper-cased once, here, so every Case label below is written as
        ' "literal".ToUpper() and compared exactly. Reflection lookups still find mixed-case
        ' property names because they pass BindingFlags.IgnoreCase. For example, "
        ' Remito.TipoReceptor " becomes "REMITO.TIPORECEPTOR".
        cTexto = cTexto.Trim().ToUpper()
        cNombre = ""
        ' The method name is upper-cased but not trimmed, unlike cTexto. A name with a leading or
        ' trailing space matches no Case in the dispatch below, and the function returns "".
        cMetodo = cMetodo.ToUpper()

        bLeerOK = True

        ' First split: the text before the first period is the first segment, and the remainder is
        ' kept for the next split. Worked example: "REMITO.MERCADERIAS.ITEMCANTIDAD" has
        ' IndexOf(".") = 6, so segment 1 is "REMITO" and cTexto becomes
        ' "MERCADERIAS.ITEMCANTIDAD".
        numCase = cTexto.IndexOf(cSEPARADOR)

        If numCase >= 0 Then
            ' Substring(0, numCase) excludes the separator and Substring(numCase + 1) skips it. A
            ' path that starts with a period, such as ".X", therefore gives an empty first segment
            ' and "X" as the remainder.
            cTextoMetodoPropiedad1 = cTexto.Substring(0, numCase)
            cTexto = cTexto.Substring(numCase + 1)
        Else
            ' With no period left, the whole remaining text is this segment and cTexto is emptied.
            ' Every later split then finds IndexOf = -1 on "" and assigns "" to its segment.
            cTextoMetodoPropiedad1 = cTexto
            cTexto = ""
        End If
        ' Second split, same rule as the first. Continuing the example, "MERCADERIAS.ITEMCANTIDAD"
        ' gives segment 2 = "MERCADERIAS" and leaves "ITEMCANTIDAD".
        numCase = cTexto.IndexOf(cSEPARADOR)

        If numCase >= 0 Then
            cTextoMetodoPropiedad2 = cTexto.Substring(0, numCase)
            cTexto = cTexto.Substring(numCase + 1)
        Else
            cTextoMetodoPropiedad2 = cTexto
            cTexto = ""
        End If

        ' Third split. In the example, "ITEMCANTIDAD" has no period, so segment 3 = "ITEMCANTIDAD"
        ' and cTexto becomes "".
        numCase = cTexto.IndexOf(cSEPARADOR)
        If numCase >= 0 Then
            cTextoMetodoPropiedad3 = cTexto.Substring(0, numCase)
            cTexto = cTexto.Substring(numCase + 1)
        Else
            cTextoMetodoPropiedad3 = cTexto
            cTexto = ""
        End If

        ' Fourth and last split; only the viaje.vehiculo branches read segment 4. Anything after a
        ' fourth period stays in cTexto and is never examined. For example, "A.B.C.D.E" ends with
        ' segment 4 = "D" and cTexto = "E".
        numCase = cTexto.IndexOf(cSEPARADOR)
        If numCase >= 0 Then
            cTextoMetodoPropiedad4 = cTexto.Substring(0, numCase)
            cTexto = cTexto.Substring(numCase + 1)
        Else
            cTextoMetodoPropiedad4 = cTexto
            cTexto = ""
        End If

        ' Dispatch on the method name that produced the response. Each Case reads a different
        ' response field. Names that match no Case skip everything, so cNombre stays "" and no
        ' error number is set.
        Select Case cMetodo
            ' Error-description and error-code requests return the stored values directly, before
            ' any mode check or path walk; cTexto, nIndice and cValor are ignored for them.
            Case Is = "rcErrorDescripcion1".ToUpper()
                Return rcErrorDescripcion1
            Case Is = "rcErrorCodigo1".ToUpper()
                Return rcErrorCodigo1
            ' Both the singular and plural spellings read the same receptor-validation response.
            Case Is = "rcConsultarReceptorValidos".ToUpper(), "rcConsultarReceptoresValidos".ToUpper()
                ' Modo selects which response field and which generated type family reflection
                ' uses: Test reads the xrc... fields with rcAFIPTest types, and any other mode
                ' reads the xrcReal... fields with rcAFIP types. The two halves of every Case
                ' mirror each other, so a change to one half normally needs the same change in the
                ' other.
                If Me.Modo = modoFiscal.Test Then
                    Try
                        ' Segment 1 either names the error array, under two accepted spellings, or
                        ' is taken as a property name on the top-level return type.
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "arrayErrores".ToUpper(), "Errores".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "itemcantidad".ToUpper()
                                        ' The count comes straight from arrayErrores.Length with
                                        ' no Nothing check. If the response or its array was never
                                        ' filled, the access throws, the catch records error 199,
                                        ' and "" is returned rather than "0".
                                        cNombre = xrcRespuestaConsultarReceptoresValidos.arrayErrores.Length.ToString()
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Segment 2 is resolved on CodigoDescripcionType with
                                        ' IgnoreCase, Instance and Public. An unknown name makes
                                        ' GetProperty return Nothing, so GetValue throws. An
                                        ' nIndice outside the array throws IndexOutOfRange, and a
                                        ' property whose value is Nothing throws in ToString. All
                                        ' three end in the catch with error 199.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarReceptoresValidos.arrayErrores(nIndice), Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            ' Any other first segment is looked up as a property of
                            ' consultarReceptoresValidosReturnType on the whole response, and
                            ' segments 2 to 4 are ignored.
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.consultarReceptoresValidosReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarReceptoresValidos, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        ' Every catch in this function records the same error number, 199, so the
                        ' number alone does not say which branch failed. The message built on the
                        ' next line carries those details.
                        iUltimoNumeroError = 199
                        ' The message appends the exception text, the literal " error propiedad",
                        ' then the four segments and nIndice with no separators. For example,
                        ' segments "ARRAYERRORES", "X", "", "" with nIndice 3 produce "<message>
                        ' error propiedadARRAYERRORESX3".
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    ' Production-side mirror of the block above: it reads
                    ' xrcRealRespuestaConsultarReceptoresValidos with rcAFIP types, and the
                    ' segment rules are the same.
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "arrayErrores".ToUpper(), "Errores".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "itemcantidad".ToUpper()
                                        ' As in the test branch, Length is read without a Nothing
                                        ' check, so a missing array ends in the catch instead of
                                        ' returning "0".
                                        cNombre = xrcRealRespuestaConsultarReceptoresValidos.arrayErrores.Length.ToString()
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Reads one property of the error at position nIndice,
                                        ' which starts at 0, using the rcAFIP
                                        ' CodigoDescripcionType definition.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarReceptoresValidos.arrayErrores(nIndice), Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.consultarReceptoresValidosReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Top-level property read on the production receptor response.
                                ' Segment 1 alone decides which property is read.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarReceptoresValidos, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try

                End If

            ' Remito status query: the states array is reached through one of the accepted names;
            ' anything else is a property of the return object.
            Case Is = "rcConsultarRemitoEstado".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            ' Five names are accepted for the status array. itemcantidad gives its
                            ' length, and any other second segment reads a property of the status
                            ' at nIndice.
                            Case Is = "estado".ToUpper(), "estados".ToUpper(), "arrayestado".ToUpper(), "arrayrestados".ToUpper(), "arrayestados".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "itemcantidad".ToUpper()
                                        ' The count comes from arrayEstados.Length on the test
                                        ' status response, without a Nothing check on either the
                                        ' response or the array.
                                        cNombre = xrcrespuestaconsultarEstadoremito.arrayEstados.Length.ToString()
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.InfoEstadoRemitoType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Reads a property named by segment 2 from the status at
                                        ' nIndice, using rcAFIPTest.InfoEstadoRemitoType. For
                                        ' example, "ESTADOS.X" with nIndice 0 reads X from the
                                        ' first status.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcrespuestaconsultarEstadoremito.arrayEstados(nIndice), Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            ' Other first segments read a property of
                            ' ConsultarEstadosRemitoReturnType from the whole test response.
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.ConsultarEstadosRemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' An unknown segment makes objPropertyInfo Nothing, so this
                                ' GetValue call throws and the catch records error 199.
                                valorPropiedad = objPropertyInfo.GetValue(xrcrespuestaconsultarEstadoremito, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    ' Production mirror of the status query; it reads
                    ' xrcRealrespuestaconsultarEstadoremito with rcAFIP types.
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "estado".ToUpper(), "estados".ToUpper(), "arrayestado".ToUpper(), "arrayrestados".ToUpper(), "arrayestados".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "itemcantidad".ToUpper()
                                        ' The production status count, read under the same
                                        ' conditions as the test count above.
                                        cNombre = xrcRealrespuestaconsultarEstadoremito.arrayEstados.Length.ToString()
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.InfoEstadoRemitoType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' A production status element at nIndice, with its
                                        ' property named by segment 2.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealrespuestaconsultarEstadoremito.arrayEstados(nIndice), Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.ConsultarEstadosRemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' The production top-level status property is named by segment 1,
                                ' and later segments are ignored.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealrespuestaconsultarEstadoremito, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If
            ' All three query variants, by issuer, by authorizer and by receptor, share one
            ' response field per mode. Whichever of these queries filled that field last is what
            ' gets read, regardless of which of the three names is passed here.
            Case Is = "rcConsultarRemitoPorEmisor".ToUpper(), "rcConsultarRemitoPorAutorizador".ToUpper(), "rcConsultarRemitoPorReceptor".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            ' Four spellings select the remitos array. ITEMCANTIDAD as segment 2
                            ' returns its length; any other segment 2 reads that property from
                            ' element nIndice.
                            Case Is = "remito".ToUpper(), "remitos".ToUpper(), "arrayremito".ToUpper(), "arrayremitos".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "itemcantidad".ToUpper()
                                        ' Length of arrayRemitos in the shared test response. A
                                        ' Nothing response or array throws here and is recorded as
                                        ' error 199.
                                        cNombre = xrcrespuestaconsultarremitoemisor.arrayRemitos.Length.ToString()
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.RemitoConsultaType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Reads segment 2 as a property of
                                        ' rcAFIPTest.RemitoConsultaType from the remito at
                                        ' nIndice.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcrespuestaconsultarremitoemisor.arrayRemitos(nIndice), Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.ConsultarRemitosReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Property of ConsultarRemitosReturnType on the whole test
                                ' response, named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcrespuestaconsultarremitoemisor, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    ' Production mirror of the multi-remito query, reading
                    ' xrcRealrespuestaconsultarremitoemisor.
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "remito".ToUpper(), "remitos".ToUpper(), "arrayremito".ToUpper(), "arrayremitos".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "itemcantidad".ToUpper()
                                        ' Count of remitos in the production response, read
                                        ' without a Nothing check.
                                        cNombre = xrcRealrespuestaconsultarremitoemisor.arrayRemitos.Length.ToString()
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.RemitoConsultaType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' One production remito element at nIndice, with its
                                        ' property named by segment 2 and resolved on
                                        ' rcAFIP.RemitoConsultaType.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealrespuestaconsultarremitoemisor.arrayRemitos(nIndice), Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.ConsultarRemitosReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' The production top-level property is named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealrespuestaconsultarremitoemisor, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' Both the single-remito query and the last-issued query read the same response field
            ' in each mode. This is the deepest branch: it walks up to four segments, for example
            ' REMITO.VIAJE.VEHICULO.<property>.
            Case Is = "rcConsultarRemito".ToUpper(), "rcconsultarUltimoRemitoEmitido".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            ' QR is the one segment that writes instead of reads. cValor is taken
                            ' as a file path, File.WriteAllBytes creates or overwrites that file
                            ' with the qr bytes, and cNombre stays "", so the caller gets an empty
                            ' string on success. A Nothing qr or a bad path throws, and the catch
                            ' records the failure.
                            Case Is = "qr".ToUpper()
                                File.WriteAllBytes(cValor, xrcRespuestaConsultarRemito.qr)
                            ' For the evento object only the property name in segment 2 matters.
                            ' The inner Select has just Case Else, so any name is tried on
                            ' CodigoDescripcionType.
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Reads from the evento of the test remito response. If
                                        ' evento is Nothing, GetValue with a Nothing target throws
                                        ' for an instance property, and the catch records error
                                        ' 199.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarRemito.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            ' Under REMITO, segment 2 selects a nested part: goods, contingencies,
                            ' receptor type, trip or issue data. Any other segment 2 is read
                            ' directly as a property of RemitoType.
                            Case Is = "remito".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    ' Four spellings select the goods array. Segment 3 is then
                                    ' either ITEMCANTIDAD or a property name of MercaderiaType.
                                    Case Is = "arraymercaderia".ToUpper(), "arraymercaderias".ToUpper(), "mercaderia".ToUpper(), "mercaderias".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "itemcantidad".ToUpper()
                                                ' Unlike the multi-remito query, this count checks
                                                ' the array for Nothing and reports "0". Exit Try
                                                ' then leaves the block with cNombre already set,
                                                ' which avoids the Length access in the Else. The
                                                ' check covers only the array; a Nothing remito
                                                ' still throws and is caught.
                                                If xrcRespuestaConsultarRemito.remito.arrayMercaderias Is Nothing Then
                                                    cNombre = "0"
                                                    Exit Try
                                                Else
                                                    Dim ncant As Integer
                                                    ncant = xrcRespuestaConsultarRemito.remito.arrayMercaderias.Length
                                                    cNombre = ncant.ToString()
                                                End If
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIPTest.MercaderiaType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Reads segment 3 from the goods item at nIndice,
                                                ' which starts at 0. For example, with a count of
                                                ' "2", valid nIndice values are 0 and 1, and 2 ends
                                                ' in the catch.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarRemito.remito.arrayMercaderias(nIndice), Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select

                                    ' Contingencies follow the same pattern as goods: four
                                    ' accepted spellings, ITEMCANTIDAD for the count, otherwise a
                                    ' property of ContingenciaType.
                                    Case Is = "arraycontingencia".ToUpper(), "arraycontingencias".ToUpper(), "contingencia".ToUpper(), "contingencias".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "itemcantidad".ToUpper()
                                                ' A Nothing contingency array counts as "0" instead
                                                ' of raising an error, which lets a caller loop from
                                                ' 0 to count - 1 safely when no contingencies were
                                                ' returned.
                                                If xrcRespuestaConsultarRemito.remito.arrayContingencias Is Nothing Then
                                                    cNombre = "0"
                                                    Exit Try
                                                Else
                                                    Dim ncant As Integer
                                                    ncant = xrcRespuestaConsultarRemito.remito.arrayContingencias.Length
                                                    cNombre = ncant.ToString()
                                                End If
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIPTest.ContingenciaType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Reads segment 3 from the contingency at nIndice.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarRemito.remito.arrayContingencias(nIndice), Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select

                                    ' The receptor type is returned with its own ToString and no
                                    ' reflection, so segment 3 is ignored here.
                                    Case Is = "tiporeceptor".ToUpper()
                                        cNombre = xrcRespuestaConsultarRemito.remito.tipoReceptor.ToString()

                                    ' Under VIAJE, segment 3 is either VEHICULO, which goes one
                                    ' level deeper, or a property of ViajeType.
                                    Case Is = "viaje".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "vehiculo".ToUpper()
                                                ' This is the only place segment 4 is used: it names
                                                ' a property of VehiculoType read from
                                                ' remito.viaje.vehiculo. For example,
                                                ' "REMITO.VIAJE.VEHICULO.X" reads X, while
                                                ' "REMITO.VIAJE.VEHICULO" alone looks up an empty
                                                ' name, and the resulting Nothing PropertyInfo
                                                ' throws into the catch.
                                                objPropertyInfo = GetType(rcAFIPTest.VehiculoType).GetProperty(cTextoMetodoPropiedad4, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarRemito.remito.viaje.vehiculo, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIPTest.ViajeType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Other segment-3 names are read from the trip
                                                ' object itself, using ViajeType.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarRemito.remito.viaje, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select


                                    ' Both DATOSAUTORIZACION and DATOSEMISION read the same
                                    ' datosEmision object, with segment 3 resolved on
                                    ' DatosEmisionType.
                                    Case Is = "datosautorizacion".ToUpper(), "datosemision".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIPTest.DatosEmisionType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarRemito.remito.datosEmision, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select


                                    ' Fallback for REMITO: segment 2 is read as a property of
                                    ' RemitoType. A segment 2 that names one of the complex
                                    ' children handled above never reaches this point.
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.RemitoType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarRemito.remito, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            ' Fallback at the top level: segment 1 is read as a property of
                            ' ConsultarRemitoReturnType, so scalar fields of the response need no
                            ' REMITO prefix.
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.ConsultarRemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarRemito, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    ' Production mirror of the single-remito query. It reads
                    ' xrcRealRespuestaConsultarRemito and resolves every level with rcAFIP types,
                    ' with segment handling identical to the test block.
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "qr".ToUpper()
                                ' Writes the production response's QR bytes to the file path in
                                ' cValor, overwriting any existing file, and returns "".
                                File.WriteAllBytes(cValor, xrcRealRespuestaConsultarRemito.qr)
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Production evento property, named by segment 2 and
                                        ' resolved on rcAFIP.CodigoDescripcionType.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarRemito.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Is = "remito".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "arraymercaderia".ToUpper(), "arraymercaderias".ToUpper(), "mercaderia".ToUpper(), "mercaderias".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "itemcantidad".ToUpper()
                                                ' A Nothing goods array in the production response
                                                ' gives "0" rather than an error.
                                                If xrcRealRespuestaConsultarRemito.remito.arrayMercaderias Is Nothing Then
                                                    cNombre = "0"
                                                    Exit Try
                                                Else
                                                    Dim ncant As Integer
                                                    ncant = xrcRealRespuestaConsultarRemito.remito.arrayMercaderias.Length
                                                    cNombre = ncant.ToString()
                                                End If
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIP.MercaderiaType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Production goods item at nIndice, with its
                                                ' property named by segment 3.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarRemito.remito.arrayMercaderias(nIndice), Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select

                                    Case Is = "arraycontingencia".ToUpper(), "arraycontingencias".ToUpper(), "contingencia".ToUpper(), "contingencias".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "itemcantidad".ToUpper()
                                                ' A Nothing contingency array in the production
                                                ' response gives "0".
                                                If xrcRealRespuestaConsultarRemito.remito.arrayContingencias Is Nothing Then
                                                    cNombre = "0"
                                                    Exit Try
                                                Else
                                                    Dim ncant As Integer
                                                    ncant = xrcRealRespuestaConsultarRemito.remito.arrayContingencias.Length
                                                    cNombre = ncant.ToString()
                                                End If
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIP.ContingenciaType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Production contingency at nIndice, with its
                                                ' property named by segment 3.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarRemito.remito.arrayContingencias(nIndice), Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select

                                    Case Is = "tiporeceptor".ToUpper()
                                        ' Production receptor type, converted directly with
                                        ' ToString.
                                        cNombre = xrcRealRespuestaConsultarRemito.remito.tipoReceptor.ToString()

                                    Case Is = "viaje".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "vehiculo".ToUpper()
                                                ' Segment 4 names a property of the production
                                                ' vehicle object, resolved on rcAFIP.VehiculoType.
                                                objPropertyInfo = GetType(rcAFIP.VehiculoType).GetProperty(cTextoMetodoPropiedad4, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarRemito.remito.viaje.vehiculo, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIP.ViajeType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Production trip property named by segment 3, for
                                                ' any segment 3 other than VEHICULO.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarRemito.remito.viaje, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select


                                    Case Is = "datosautorizacion".ToUpper(), "datosemision".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIP.DatosEmisionType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Production issue or authorization data, read from
                                                ' datosEmision with rcAFIP.DatosEmisionType.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarRemito.remito.datosEmision, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select


                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.RemitoType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Production RemitoType property named by segment 2.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarRemito.remito, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.ConsultarRemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production ConsultarRemitoReturnType property named by segment
                                ' 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarRemito, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If


            ' This query has the same shape as the single-remito branch, except that its remito is
            ' resolved as RemitoImporteType in the fallback and VIAJE has no VEHICULO level.
            Case Is = "rcConsultarRemitoImporte".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "qr".ToUpper()
                                ' Writes the QR bytes of the test amount-query response to the
                                ' path in cValor; the returned text stays "".
                                File.WriteAllBytes(cValor, xrcRespuestaconsultarremitoImporte.qr)
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaconsultarremitoImporte.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Is = "remito".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "arraymercaderia".ToUpper(), "arraymercaderias".ToUpper(), "mercaderia".ToUpper(), "mercaderias".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "itemcantidad".ToUpper()
                                                ' A Nothing goods array in the amount-query response
                                                ' yields "0".
                                                If xrcRespuestaconsultarremitoImporte.remito.arrayMercaderias Is Nothing Then
                                                    cNombre = "0"
                                                    Exit Try
                                                Else
                                                    Dim ncant As Integer
                                                    ncant = xrcRespuestaconsultarremitoImporte.remito.arrayMercaderias.Length
                                                    cNombre = ncant.ToString()
                                                End If
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIPTest.MercaderiaType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaconsultarremitoImporte.remito.arrayMercaderias(nIndice), Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select

                                    Case Is = "arraycontingencia".ToUpper(), "arraycontingencias".ToUpper(), "contingencia".ToUpper(), "contingencias".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "itemcantidad".ToUpper()
                                                ' A Nothing contingency array in the amount-query
                                                ' response yields "0".
                                                If xrcRespuestaconsultarremitoImporte.remito.arrayContingencias Is Nothing Then
                                                    cNombre = "0"
                                                    Exit Try
                                                Else
                                                    Dim ncant As Integer
                                                    ncant = xrcRespuestaconsultarremitoImporte.remito.arrayContingencias.Length
                                                    cNombre = ncant.ToString()
                                                End If
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIPTest.ContingenciaType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaconsultarremitoImporte.remito.arrayContingencias(nIndice), Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select

                                    Case Is = "tiporeceptor".ToUpper()
                                        ' The receptor type of the amount-query remito, returned
                                        ' through ToString.
                                        cNombre = xrcRespuestaconsultarremitoImporte.remito.tipoReceptor.ToString()

                                    Case Is = "viaje".ToUpper()
                                        ' There is no VEHICULO case here, so
                                        ' "REMITO.VIAJE.VEHICULO" reads a property named VEHICULO
                                        ' from ViajeType and returns that object's ToString text,
                                        ' while a fourth segment is ignored.
                                        Select Case cTextoMetodoPropiedad3
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIPTest.ViajeType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaconsultarremitoImporte.remito.viaje, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select


                                    Case Is = "datosautorizacion".ToUpper(), "datosemision".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIPTest.DatosEmisionType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Issue data of the amount-query remito, read
                                                ' through DatosEmisionType.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaconsultarremitoImporte.remito.datosEmision, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select


                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.RemitoImporteType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' The fallback uses RemitoImporteType, not RemitoType,
                                        ' because this response carries the amount variant of the
                                        ' remito.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaconsultarremitoImporte.remito, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.ConsultarRemitoImporteReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Top-level property of ConsultarRemitoImporteReturnType, named by
                                ' segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaconsultarremitoImporte, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    ' Production mirror of the amount query, reading
                    ' xrcRealRespuestaconsultarremitoImporte with rcAFIP types.
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "qr".ToUpper()
                                ' Writes the production amount-query QR bytes to cValor.
                                File.WriteAllBytes(cValor, xrcRealRespuestaconsultarremitoImporte.qr)
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaconsultarremitoImporte.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Is = "remito".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Is = "arraymercaderia".ToUpper(), "arraymercaderias".ToUpper(), "mercaderia".ToUpper(), "mercaderias".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "itemcantidad".ToUpper()
                                                ' A Nothing goods array in the production amount
                                                ' response yields "0".
                                                If xrcRealRespuestaconsultarremitoImporte.remito.arrayMercaderias Is Nothing Then
                                                    cNombre = "0"
                                                    Exit Try
                                                Else
                                                    Dim ncant As Integer
                                                    ncant = xrcRealRespuestaconsultarremitoImporte.remito.arrayMercaderias.Length
                                                    cNombre = ncant.ToString()
                                                End If
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIP.MercaderiaType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaconsultarremitoImporte.remito.arrayMercaderias(nIndice), Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select

                                    Case Is = "arraycontingencia".ToUpper(), "arraycontingencias".ToUpper(), "contingencia".ToUpper(), "contingencias".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Is = "itemcantidad".ToUpper()
                                                ' A Nothing contingency array in the production
                                                ' amount response yields "0".
                                                If xrcRealRespuestaconsultarremitoImporte.remito.arrayContingencias Is Nothing Then
                                                    cNombre = "0"
                                                    Exit Try
                                                Else
                                                    Dim ncant As Integer
                                                    ncant = xrcRealRespuestaconsultarremitoImporte.remito.arrayContingencias.Length
                                                    cNombre = ncant.ToString()
                                                End If
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIP.ContingenciaType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaconsultarremitoImporte.remito.arrayContingencias(nIndice), Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select

                                    Case Is = "tiporeceptor".ToUpper()
                                        cNombre = xrcRealRespuestaconsultarremitoImporte.remito.tipoReceptor.ToString()

                                    Case Is = "viaje".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIP.ViajeType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                ' Production trip property named by segment 3; as in
                                                ' the test branch, there is no separate vehicle
                                                ' level.
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaconsultarremitoImporte.remito.viaje, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select


                                    Case Is = "datosautorizacion".ToUpper(), "datosemision".ToUpper()
                                        Select Case cTextoMetodoPropiedad3
                                            Case Else
                                                'Muestran el contenido de una propiedad en particular
                                                objPropertyInfo = GetType(rcAFIP.DatosEmisionType).GetProperty(cTextoMetodoPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaconsultarremitoImporte.remito.datosEmision, Nothing)
                                                cNombre = valorPropiedad.ToString()
                                        End Select


                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.RemitoImporteType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Production RemitoImporteType property named by segment
                                        ' 2.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaconsultarremitoImporte.remito, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.ConsultarRemitoImporteReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production top-level amount-query property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaconsultarremitoImporte, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If
            ' The contingency-report response offers evento, resultado or any top-level property
            ' named by segment 1.
            Case Is = "rcInformarContingencia".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Reads evento with its property named by segment 2.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaInformarContingencia.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            ' RESULTADO ignores segment 2, because the inner Select has only Case
                            ' Else, and returns the result's own ToString.
                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        cNombre = xrcRespuestaInformarContingencia.resultado.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.InformarContingenciaReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Any other segment 1 is read from InformarContingenciaReturnType.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaInformarContingencia, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    ' Production mirror of the contingency report, reading
                    ' xrcRealRespuestaInformarContingencia.
                    Try
                        Select Case cTextoMetodoPropiedad1

                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaInformarContingencia.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' Production result text; any segment 2 is ignored.
                                        cNombre = xrcRealRespuestaInformarContingencia.resultado.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.InformarContingenciaReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaInformarContingencia, Nothing)
                                ' Production top-level property named by segment 1.
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' The trip-change response uses the same three-way pattern: evento, resultado, or a
            ' top-level property.
            Case Is = "rcModificarViaje".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Reads the test trip-change evento, with its property
                                        ' named by segment 2.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaModificarViaje.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' The test trip-change resultado is returned through
                                        ' ToString, and segment 2 has no effect.
                                        cNombre = xrcRespuestaModificarViaje.resultado.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.ModificarViajeReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Top-level ModificarViajeReturnType property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaModificarViaje, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    ' Production mirror of the trip-change branch, reading
                    ' xrcRealRespuestaModificarViaje.
                    Try
                        Select Case cTextoMetodoPropiedad1

                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaModificarViaje.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' Production trip-change result, returned through
                                        ' ToString.
                                        cNombre = xrcRealRespuestaModificarViaje.resultado.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.ModificarViajeReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaModificarViaje, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If
            ' Three names, including the spelling "rcRegistrarRecepcionMercadaeria", all select
            ' the reception-registration response. A caller's name must match one of them exactly
            ' after upper-casing.
            Case Is = "rcRegistrarRecepcionMercadaeria".ToUpper, "rcRegistrarRecepcion".ToUpper, "rcRegistrarRecepcionMercaderia".ToUpper
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Reads the evento of the test registration response.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaRegistrar.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' The test registration result is returned through
                                        ' ToString; segment 2 is ignored.
                                        cNombre = xrcRespuestaRegistrar.resultado.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.RegistrarRecepcionReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Top-level RegistrarRecepcionReturnType property named by segment
                                ' 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaRegistrar, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaRegistrar.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' Production registration result, read from
                                        ' xrcRealRespuestaRegistrar.
                                        cNombre = xrcRealRespuestaRegistrar.resultado.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.RegistrarRecepcionReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production registration top-level property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaRegistrar, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If
            ' The authorization response is checked for resultado first, then evento, then falls
            ' back to a top-level property; the order does not matter because the labels are
            ' distinct.
            Case Is = "rcAutorizarRemito".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' Test authorization result, returned through ToString
                                        ' with segment 2 ignored.
                                        cNombre = xrcRespuestaAutorizar.resultado.ToString()
                                End Select
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Test authorization evento property, named by segment 2.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaAutorizar.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.AutorizarRemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Top-level AutorizarRemitoReturnType property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaAutorizar, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' Production authorization result, read from
                                        ' xrcRealRespuestaAutorizar.
                                        cNombre = xrcRealRespuestaAutorizar.resultado.ToString()
                                End Select
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaAutorizar.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.AutorizarRemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production authorization top-level property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaAutorizar, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If
            ' The cancellation response follows the authorization pattern: resultado, evento, or a
            ' top-level property.
            Case Is = "rcAnularRemito".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' Test cancellation result, returned through ToString.
                                        cNombre = xrcRespuestaAnularRemito.resultado.ToString()
                                End Select
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaAnularRemito.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.AnularRemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Top-level AnularRemitoReturnType property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaAnularRemito, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "resultado".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        ' Production cancellation result.
                                        cNombre = xrcRealRespuestaAnularRemito.resultado.ToString()
                                End Select
                            Case Is = "evento".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaAnularRemito.evento, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select

                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.AnularRemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production cancellation top-level property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaAnularRemito, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' Five spellings of the remito-generation call, including the one for a
            ' non-categorized receptor, all read the same response field per mode. Whichever of
            ' them ran last determines what is read.
            Case Is = "rcremitoGenerar".ToUpper(), "rcEmitirRemito".ToUpper(), "rcGenerarRemito".ToUpper(), "rcRemitoGenerar".ToUpper(), "rcgenerarRemitoRecNoCateg".ToUpper()

                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "qr".ToUpper()
                                ' Writes the generated remito's QR bytes to the path in cValor,
                                ' overwriting any existing file, and returns "".
                                File.WriteAllBytes(cValor, xrcRespuestaRemito.qr)
                            ' Both DATOSAUTORIZACION and DATOSEMISION read datosEmision, with
                            ' segment 2 as the property name.
                            Case Is = "datosautorizacion".ToUpper(), "datosemision".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIPTest.DatosEmisionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaRemito.datosEmision, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select


                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.RemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Any other segment 1 is a property of RemitoReturnType on the
                                ' whole generation response.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaRemito, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "qr".ToUpper()
                                ' Production QR bytes are written to cValor.
                                File.WriteAllBytes(cValor, xrcRealRespuestaRemito.qr)
                            Case Is = "datosautorizacion".ToUpper(), "datosemision".ToUpper()
                                Select Case cTextoMetodoPropiedad2
                                    Case Else
                                        'Muestran el contenido de una propiedad en particular
                                        objPropertyInfo = GetType(rcAFIP.DatosEmisionType).GetProperty(cTextoMetodoPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        ' Production issue data, with its property named by
                                        ' segment 2.
                                        valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaRemito.datosEmision, Nothing)
                                        cNombre = valorPropiedad.ToString()
                                End Select


                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.RemitoReturnType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production RemitoReturnType property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaRemito, Nothing)
                                cNombre = valorPropiedad.ToString()

                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' Catalog queries such as this one use a flat path: segment 1 is either ITEMCANTIDAD
            ' or a property of the list element at nIndice, with no array-name segment before it.
            Case Is = "rcConsultarCodigoDomicilio".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' Here the Nothing check is on the whole response, not on the
                                ' array. With no response the count is "0", but a response whose
                                ' arrayDomicilios is Nothing still throws on Length and is caught.
                                If xrcRespuestaConsultarCodigosDomicilio Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ' For example, with three addresses returned, the result is "3"
                                ' and valid nIndice values are 0 to 2.
                                ncant = xrcRespuestaConsultarCodigosDomicilio.arrayDomicilios.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Segment 1 names a property of CodigoDescripcionType read from
                                ' the address at nIndice. For example, "CODIGO" with nIndice 0
                                ' reads from the first entry, provided that property exists on the
                                ' type.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarCodigosDomicilio.arrayDomicilios(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0" before Length is
                                ' touched.
                                If xrcRealRespuestaConsultarCodigosDomicilio Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarCodigosDomicilio.arrayDomicilios.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production address element at nIndice, with its property named
                                ' by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarCodigosDomicilio.arrayDomicilios(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' Issue-point catalog, with the same flat ITEMCANTIDAD-or-property pattern over
            ' arrayPuntosEmision.
            Case Is = "rcConsultarPuntoEmision".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A test response that is Nothing gives "0"; only the response
                                ' object is checked, not the array.
                                If xrcRespuestaConsultarPuntoEmision Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRespuestaConsultarPuntoEmision.arrayPuntosEmision.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Reads the issue point at nIndice through CodigoDescripcionType.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarPuntoEmision.arrayPuntosEmision(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0".
                                If xrcRealRespuestaConsultarPuntoEmision Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarPuntoEmision.arrayPuntosEmision.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production issue point at nIndice, with its property named by
                                ' segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarPuntoEmision.arrayPuntosEmision(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' Voucher-type catalog, read from arrayTiposComprobante with the same flat pattern.
            Case Is = "rcConsultarTipoComprobante".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A test response that is Nothing gives "0".
                                If xrcRespuestaConsultarTipoComprobante Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRespuestaConsultarTipoComprobante.arrayTiposComprobante.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Voucher type at nIndice, with its property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarTipoComprobante.arrayTiposComprobante(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0".
                                If xrcRealRespuestaConsultarTipoComprobante Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarTipoComprobante.arrayTiposComprobante.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production voucher type at nIndice.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarTipoComprobante.arrayTiposComprobante(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' Contingency-type catalog, read from arrayTiposContingencia with the same flat
            ' pattern.
            Case Is = "rcConsultarTipoContingencia".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A test response that is Nothing gives "0".
                                If xrcRespuestaConsultarTipoContingencia Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRespuestaConsultarTipoContingencia.arrayTiposContingencia.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Contingency type at nIndice, resolved on CodigoDescripcionType.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarTipoContingencia.arrayTiposContingencia(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0".
                                If xrcRealRespuestaConsultarTipoContingencia Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarTipoContingencia.arrayTiposContingencia.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production contingency type at nIndice.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarTipoContingencia.arrayTiposContingencia(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If
            ' Issuer-category catalog. From here on the list elements are resolved on
            ' CodigoDescripcionStringType instead of CodigoDescripcionType, so a property name
            ' that works for the earlier catalogs may not exist here.
            Case Is = "rcConsultarCategoriasEmisor".ToUpper(), "rcConsultarCategoriaEmisor".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A test response that is Nothing gives "0".
                                If xrcRespuestaConsultarCategoriasEmisor Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRespuestaConsultarCategoriasEmisor.arrayCategoriasEmisor.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Issuer category at nIndice, read through
                                ' CodigoDescripcionStringType.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarCategoriasEmisor.arrayCategoriasEmisor(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0".
                                If xrcRealRespuestaConsultarCategoriasEmisor Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarCategoriasEmisor.arrayCategoriasEmisor.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production issuer category at nIndice.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarCategoriasEmisor.arrayCategoriasEmisor(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' Receptor-category catalog; the singular and plural method names share one response
            ' field per mode.
            Case Is = "rcConsultarCategoriasReceptor".ToUpper(), "rcConsultarCategoriaReceptor".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A test response that is Nothing gives "0".
                                If xrcRespuestaConsultarCategoriasReceptor Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRespuestaConsultarCategoriasReceptor.arrayCategoriasReceptor.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Receptor category at nIndice, read through
                                ' CodigoDescripcionStringType.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarCategoriasReceptor.arrayCategoriasReceptor(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0".
                                If xrcRealRespuestaConsultarCategoriasReceptor Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarCategoriasReceptor.arrayCategoriasReceptor.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production receptor category at nIndice.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarCategoriasReceptor.arrayCategoriasReceptor(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

            ' Meat-group catalog over arrayGruposCarne, with the same flat pattern.
            Case Is = "rcConsultarGrupoCarne".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A test response that is Nothing gives "0".
                                If xrcRespuestaConsultarGrupoCarne Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRespuestaConsultarGrupoCarne.arrayGruposCarne.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Meat group at nIndice, with its property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarGrupoCarne.arrayGruposCarne(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0".
                                If xrcRealRespuestaConsultarGrupoCarne Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarGrupoCarne.arrayGruposCarne.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production meat group at nIndice, resolved on
                                ' rcAFIP.CodigoDescripcionStringType.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarGrupoCarne.arrayGruposCarne(nIndice), Nothing)

                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If
            ' Meat-type catalog over arrayTiposCarne.
            Case Is = "rcConsultarTipoCarne".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A test response that is Nothing gives "0".
                                If xrcRespuestaConsultarTipoCarne Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRespuestaConsultarTipoCarne.arrayTiposCarne.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Meat type at nIndice, with its property named by segment 1.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarTipoCarne.arrayTiposCarne(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0".
                                If xrcRealRespuestaConsultarTipoCarne Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarTipoCarne.arrayTiposCarne.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production meat type at nIndice.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarTipoCarne.arrayTiposCarne(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If
            ' Four method names, including two with "categoria" in them, all read the status-type
            ' catalog held in the xrc...ConsultarTipoEstado fields.
            Case Is = "rcConsultarTipoEstado".ToUpper(), "rcConsultarTiposEstado".ToUpper(), "rcconsultarcategoriatipoestado".ToUpper(), "rcconsultarcategoriatiposestado".ToUpper()
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A test response that is Nothing gives "0".
                                If xrcRespuestaConsultarTipoEstado Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRespuestaConsultarTipoEstado.arrayTiposEstado.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Status type at nIndice, read through
                                ' CodigoDescripcionStringType.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRespuestaConsultarTipoEstado.arrayTiposEstado(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodoPropiedad1
                            Case Is = "itemcantidad".ToUpper()
                                ' A production response that is Nothing gives "0".
                                If xrcRealRespuestaConsultarTipoEstado Is Nothing Then
                                    cNombre = "0"
                                    Exit Try
                                End If
                                Dim ncant As Integer
                                ncant = xrcRealRespuestaConsultarTipoEstado.arrayTiposEstado.Length
                                cNombre = ncant.ToString
                            Case Else
                                'Muestran el contenido de una propiedad en particular
                                objPropertyInfo = GetType(rcAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodoPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                ' Production status type at nIndice.
                                valorPropiedad = objPropertyInfo.GetValue(xrcRealRespuestaConsultarTipoEstado.arrayTiposEstado(nIndice), Nothing)
                                cNombre = valorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cTextoMetodoPropiedad1 & cTextoMetodoPropiedad2 & cTextoMetodoPropiedad3 & cTextoMetodoPropiedad4 & nIndice.ToString()
                        bLeerOK = False
                    End Try
                End If

        End Select


        ' The function returns through its own name, giving whatever the selected branch left in
        ' cNombre. That is "" for an unknown method name, after a QR write, or after a caught
        ' exception, and the error fields are only set in the exception case.
        rcLeerPropiedad = cNombre

    End Function
#End Region

End Class
