Partial Public Class Factura
#Region "Funciones a exponer COM Lum"
    ''' <summary>
    ''' Reads one value from a stored web-service reply and returns it as text. cMetodo picks the
    ''' reply, the dot path in cTexto picks the property, and nIndice picks the array element.
    ''' nSubIndice is used only by SUBTIPO paths. Failures inside a branch are not raised. They set
    ''' iUltimoNumeroError to 199 and fill strUltimoMensajeError, so a COM caller that gets an empty
    ''' string must check those fields. A property whose value is itself an empty string also
    ''' returns an empty string, so the result alone cannot tell success from failure.
    ''' </summary>
    Public Function lumLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String

            ' These are the path segments from left to right. aVrOb picks the object or the first
            ' property, aVrItms picks a part, aVrSbItms names a property of that part, and
            ' aVrSbSbItms names a property of a nested object. Every Catch builds its message from
            ' all four, and a Catch only sees variables declared outside its Try.
            Dim aVrOb, aVrItms, aVrSbItms, aVrSbSbItms As String
            ' This is reassigned in each branch that uses reflection. No lookup is kept between
            ' calls, so every call repeats GetProperty on the type it names.
            Dim MiPropiedad As System.Reflection.PropertyInfo
            ' This holds the boxed value of the property. A non-nullable value-type property
            ' always comes back as a non-Nothing box. So only reference-type properties, or a
            ' Nullable with no value, can make the later ToString throw.
            Dim valor As Object
            ' The split below assigns all four segments on every call, whatever these defaults
            ' are. An empty or all-space cTexto therefore ends with four empty segments. In a
            ' Consultar method, that sends an empty name to GetProperty, which finds no property,
            ' and the call records error 199.
            aVrOb = ""
            aVrItms = ""
            aVrSbItms = ""
            aVrSbSbItms = ""
            ' The path is upper-cased so it compares equal to the upper-cased Case labels below.
            ' Property names are later matched with IgnoreCase, so case in the path never matters.
            ' A Nothing cTexto throws here, before any Try, and reaches the caller instead of
            ' being recorded.
            cTexto = cTexto.Trim().ToUpper
            ' Every branch assigns the result only after its last access succeeds. Any path that
            ' ends in the Catch therefore returns this empty string.
            lumLeerPropiedad = ""
            ' cMetodo is upper-cased but not trimmed. A method name with surrounding spaces
            ' matches no Case, and the function returns an empty string without recording any
            ' error. A Nothing cMetodo throws here, outside any Try.
            cMetodo = cMetodo.ToUpper
            Dim loblResultado As Boolean = True
            'Paso 1 de 2 la linea de Propiedades en cada obj aApps
            Dim punto As Integer = cTexto.IndexOf(".")
            ' The path is split into at most four dot-separated segments, taken left to right.
            ' Missing segments stay empty, and anything after a fourth dot is dropped. For
            ' example, "a.b.c.d.e" gives A, B, C and D, and E is lost. "a.b" gives A, B and two
            ' empty segments.
            If punto >= 0 Then
                ' Everything before the first dot becomes this segment. The dot itself goes into
                ' neither this segment nor the remainder.
                aVrOb = cTexto.Substring(0, punto) 'Objeto[.Propiedad...
                ' The remainder starts just after the dot. A trailing dot, as in "A.", leaves an
                ' empty remainder, so the later segments come out empty exactly as they do for
                ' "A".
                cTexto = cTexto.Substring(punto + 1)
            Else
                ' With no dot left, the whole remainder becomes this segment. Clearing cTexto then
                ' sends each later step into its Else branch, so those segments stay empty.
                aVrOb = cTexto
                cTexto = ""
            End If


            ' The same rule runs again on what is left. This second segment is a part name under
            ' LIQUIDACION, ITEMCANTIDAD or a property name under SUBTIPO, or a property of
            ' liquidacion itself.
            punto = cTexto.IndexOf(".")
            If punto >= 0 Then
                aVrItms = cTexto.Substring(0, punto) 'Objeto.[Propiedad.Items, etc...
                cTexto = cTexto.Substring(punto + 1)
            Else
                aVrItms = cTexto
                cTexto = ""
            End If

            ' In the third step, under LIQUIDACION, this segment is usually the property name of
            ' the chosen part. For parts that are arrays, it can also be ITEMCANTIDAD.
            punto = cTexto.IndexOf(".")
            If punto >= 0 Then
                aVrSbItms = cTexto.Substring(0, punto)
                cTexto = cTexto.Substring(punto + 1)
            Else
                aVrSbItms = cTexto
                cTexto = ""
            End If

            ' The fourth segment is read only when the third is FORMULARIOPAPEL or UBICACIONTAMBO.
            ' Every other path uses it only in the error text.
            punto = cTexto.IndexOf(".")
            If punto >= 0 Then
                aVrSbSbItms = cTexto.Substring(0, punto)
                cTexto = cTexto.Substring(punto + 1)
            Else
                aVrSbSbItms = cTexto
                cTexto = ""
            End If

            ' Modo selects which stored reply is read: Test uses the plain fields, and any other
            ' mode uses the fields ending in Real. An unrecognised cMetodo matches no Case and
            ' returns an empty string with no error recorded.
            Select Case cMetodo
                ' Case labels are written in mixed case and upper-cased at run time, so they
                ' compare equal to the upper-cased cMetodo.
                Case "lumConsultarProvincia".ToUpper
                    ' Modo is read when this call runs, not when the reply was stored. If Modo
                    ' changes between storing a reply and reading it, the read uses the other
                    ' field, which may be Nothing or may hold an older reply.
                    If Modo = modoFiscal.Test Then
                        Try
                            ' The first segment either asks for the array count or names a
                            ' property of one array element. In this method, no later segment
                            ' changes which value is read.
                            Select Case aVrOb 'Siempre Objeto....
                                Case "itemcantidad".ToUpper()
                                    ' When ITEMCANTIDAD is the first segment, the call returns the
                                    ' length of the reply's array. Valid nIndice values run from 0
                                    ' to that count minus one, so a count of 5 allows indexes 0 to
                                    ' 4. The guard covers only a missing reply. A reply whose
                                    ' array is Nothing throws on Length and is recorded as error
                                    ' 199.
                                    If xlumRespuestaConsultarProvincia Is Nothing Then
                                        ' A missing reply reports "0", the same text as a reply
                                        ' with an empty array. Callers therefore cannot tell the
                                        ' two apart from the count.
                                        lumLeerPropiedad = "0"
                                    Else
                                        ' Integer.ToString adds no group separators, so a count of
                                        ' 1200 comes back as "1200" and can be parsed back
                                        ' directly.
                                        lumLeerPropiedad = xlumRespuestaConsultarProvincia.provincia.Length.ToString
                                    End If
                                ' Any first segment other than ITEMCANTIDAD is taken as a property
                                ' name of the element at nIndice. An index below 0, or at or above
                                ' the array length, throws IndexOutOfRangeException and is
                                ' recorded as error 199. For a three-element array, nIndice 2
                                ' reads the last element and 3 fails.
                                Case Else
                                    ' Test mode pairs lumAFIPTest types with the plain reply
                                    ' fields, and production pairs lumAFIP types with the fields
                                    ' ending in Real. The two namespaces declare distinct types. A
                                    ' PropertyInfo taken from one type and applied to an instance
                                    ' of the other makes GetValue throw, which ends in error 199.
                                    ' Keep each GetType in the same namespace as the reply it
                                    ' reads.
                                    MiPropiedad = GetType(lumAFIPTest.CodigoDescripcion).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' GetProperty matches the segment with IgnoreCase, so the
                                    ' upper-cased path still finds mixed-case property names. If
                                    ' no property has that name, GetProperty returns Nothing and
                                    ' this line throws. If the property's value is Nothing, the
                                    ' ToString below throws. Either way the caller gets an empty
                                    ' string and error 199.
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarProvincia.provincia(nIndice), Nothing)
                                    ' ToString formats a numeric or date property with the current
                                    ' thread culture, so decimal separators in the text follow the
                                    ' machine's regional settings. A nested object that does not
                                    ' override ToString returns its type name instead of a value.
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            ' Errors are stored, not raised. The message joins the four segments
                            ' and nIndice with no separators. For example, path "a.b" with nIndice
                            ' 2 gives "<exception message> error propiedadAB2". A successful call
                            ' does not reset iUltimoNumeroError or strUltimoMensajeError, so they
                            ' can still hold an earlier failure.
                            iUltimoNumeroError = 199
                            ' nIndice is appended even when the path does not use it, so a failed
                            ' ITEMCANTIDAD read still ends its message with the index that was
                            ' passed in.
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    Else
                        ' This is the production mirror of the Test branch. It uses the Real reply
                        ' with lumAFIP types, and both must stay in the same namespace.
                        Try
                            Select Case aVrOb 'Siempre Objeto....
                                Case "itemcantidad".ToUpper()
                                    ' Only the Real field is checked here. A reply held in the
                                    ' Test field cannot be seen while Modo is anything other than
                                    ' Test.
                                    If xlumRespuestaConsultarProvinciaReal Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        lumLeerPropiedad = xlumRespuestaConsultarProvinciaReal.provincia.Length.ToString
                                    End If
                                Case Else
                                    MiPropiedad = GetType(lumAFIP.CodigoDescripcion).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' If the Real reply itself is Nothing, reading provincia
                                    ' throws and the call records error 199. The ITEMCANTIDAD path
                                    ' above returns "0" for the same state instead.
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarProvinciaReal.provincia(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            ' Test and production failures share code 199, so the number does not
                            ' show which mode or method failed. Only the message text carries the
                            ' path.
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    End If

                ' This follows the same structure as the provincia branch, applied to the
                ' localidad array of the locality reply. Properties are looked up on
                ' CodigoDescripcion in both modes.
                Case "lumConsultarLocalidad".ToUpper
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case aVrOb 'Siempre Objeto....
                                Case "itemcantidad".ToUpper()
                                    If xlumRespuestaConsultarLocalidad Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        lumLeerPropiedad = xlumRespuestaConsultarLocalidad.localidad.Length.ToString
                                    End If
                                Case Else
                                    MiPropiedad = GetType(lumAFIPTest.CodigoDescripcion).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' nSubIndice plays no part here. Only nIndice picks the
                                    ' localidad element, and its valid range comes from
                                    ' LOCALIDAD's ITEMCANTIDAD read on the same stored reply.
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarLocalidad.localidad(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    Else
                        Try
                            Select Case aVrOb 'Siempre Objeto....
                                Case "itemcantidad".ToUpper()
                                    ' This production count reads the Real reply. A missing reply
                                    ' gives "0" without touching the error fields.
                                    If xlumRespuestaConsultarLocalidadReal Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        lumLeerPropiedad = xlumRespuestaConsultarLocalidadReal.localidad.Length.ToString
                                    End If
                                Case Else
                                    MiPropiedad = GetType(lumAFIP.CodigoDescripcion).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarLocalidadReal.localidad(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    End If


                ' For points of sale, the Test reply field ends in Respuesta and the production
                ' one ends in RespuestaReal, and the array read is puntoVenta. Properties are
                ' again looked up on CodigoDescripcion, so for GetValue to succeed, each element
                ' must be an instance of that type.
                Case "lumConsultarPuntosDeVenta".ToUpper
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case aVrOb 'Siempre Objeto....
                                Case "itemcantidad".ToUpper()
                                    If xlumRespuestaConsultarPuntosVentaRespuesta Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        lumLeerPropiedad = xlumRespuestaConsultarPuntosVentaRespuesta.puntoVenta.Length.ToString
                                    End If
                                Case Else
                                    MiPropiedad = GetType(lumAFIPTest.CodigoDescripcion).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' An out-of-range nIndice, a Nothing reply and a Nothing
                                    ' puntoVenta array all end here as error 199. They differ only
                                    ' in the exception message placed in front of the path.
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarPuntosVentaRespuesta.puntoVenta(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    Else
                        Try
                            Select Case aVrOb 'Siempre Objeto....
                                Case "itemcantidad".ToUpper()
                                    If xlumRespuestaConsultarPuntosVentaRespuestaReal Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        lumLeerPropiedad = xlumRespuestaConsultarPuntosVentaRespuestaReal.puntoVenta.Length.ToString
                                    End If
                                Case Else
                                    ' This uses lumAFIP.CodigoDescripcion, the same type as the
                                    ' provincia and localidad production branches, so one property
                                    ' name works across all three.
                                    MiPropiedad = GetType(lumAFIP.CodigoDescripcion).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarPuntosVentaRespuestaReal.puntoVenta(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    End If


                ' The otros reply follows the same two-case scheme, using the otroImpuesto array
                ' for both the count and the element reads.
                Case "lumConsultarOtros".ToUpper
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case aVrOb 'Siempre Objeto....
                                Case "itemcantidad".ToUpper()
                                    If xlumRespuestaConsultarOtros Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        ' Length is an Integer assigned to the String result and
                                        ' converted implicitly. It gives the same text as
                                        ' Length.ToString in the other branches.
                                        lumLeerPropiedad = xlumRespuestaConsultarOtros.otroImpuesto.Length
                                    End If
                                Case Else
                                    MiPropiedad = GetType(lumAFIPTest.CodigoDescripcion).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' The first segment names a CodigoDescripcion property of
                                    ' otroImpuesto(nIndice). A second segment, if given, is not
                                    ' read and appears only in the error text.
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarOtros.otroImpuesto(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    Else
                        Try
                            Select Case aVrOb 'Siempre Objeto....
                                Case "itemcantidad".ToUpper()
                                    If xlumRespuestaConsultarOtrosReal Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        lumLeerPropiedad = xlumRespuestaConsultarOtrosReal.otroImpuesto.Length
                                    End If
                                Case Else
                                    MiPropiedad = GetType(lumAFIP.CodigoDescripcion).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' This is the production element read. An nIndice taken from
                                    ' the Test count can be out of range here, because the two
                                    ' modes hold separate replies.
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarOtrosReal.otroImpuesto(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    End If


                ' In the conceptos reply, tipo is read through
                ' TipoBonificacionPenalizacionRespuesta, and each entry holds its own subtipo
                ' array. nIndice and nSubIndice therefore form a two-level index pair.
                Case "lumConsultarConceptos".ToUpper    ' Detalle Base Respuesta
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case aVrOb
                                Case "itemcantidad".ToUpper()
                                    If xlumRespuestaConsultarConceptos Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        ' This counts only the outer tipo array. Use it to bound
                                        ' nIndice before asking SUBTIPO.ITEMCANTIDAD for each
                                        ' entry.
                                        lumLeerPropiedad = xlumRespuestaConsultarConceptos.tipo.Length
                                    End If
                                ' SUBTIPO reaches the array nested inside tipo(nIndice).
                                ' SUBTIPO.ITEMCANTIDAD counts it, and SUBTIPO.<name> reads the
                                ' property from subtipo(nSubIndice). For example, nIndice 1 and
                                ' nSubIndice 0 read the first subtipo of the second tipo.
                                Case "subtipo".ToUpper()
                                    ' The second segment chooses between counting subtipo for the
                                    ' chosen tipo and naming a property on one of its entries.
                                    Select Case aVrItms
                                        Case "itemcantidad".ToUpper()
                                            ' Only a Nothing subtipo array gives "0". If the whole
                                            ' reply is Nothing, or nIndice is out of range, this
                                            ' line throws and is recorded as error 199.
                                            If xlumRespuestaConsultarConceptos.tipo(nIndice).subtipo Is Nothing Then
                                                lumLeerPropiedad = "0"
                                            Else
                                                lumLeerPropiedad = xlumRespuestaConsultarConceptos.tipo(nIndice).subtipo.Length
                                            End If
                                        Case Else
                                            ' Here the property name comes from the second
                                            ' segment, not the first, and is looked up on
                                            ' SubTipoBonificacionPenalizacion. An nSubIndice
                                            ' outside 0 to the subtipo count minus one throws and
                                            ' is recorded. The error text shows nIndice but not
                                            ' nSubIndice.
                                            MiPropiedad = GetType(lumAFIPTest.SubTipoBonificacionPenalizacion).GetProperty(aVrItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            valor = MiPropiedad.GetValue(xlumRespuestaConsultarConceptos.tipo(nIndice).subtipo(nSubIndice), Nothing)
                                            lumLeerPropiedad = valor.ToString
                                    End Select
                                Case Else
                                    ' Any other first segment reads a property of tipo(nIndice)
                                    ' directly, and nSubIndice is not used.
                                    MiPropiedad = GetType(lumAFIPTest.TipoBonificacionPenalizacionRespuesta).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' A property of tipo named subtipo cannot be returned as text
                                    ' here, because the Case above captures that segment before
                                    ' this lookup.
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarConceptos.tipo(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    Else
                        Try
                            Select Case aVrOb
                                Case "itemcantidad".ToUpper()
                                    If xlumRespuestaConsultarConceptosReal Is Nothing Then
                                        lumLeerPropiedad = "0"
                                    Else
                                        lumLeerPropiedad = xlumRespuestaConsultarConceptosReal.tipo.Length
                                    End If
                                Case "subtipo".ToUpper()
                                    Select Case aVrItms
                                        Case "itemcantidad".ToUpper()
                                            ' This is the production nested count. It guards only
                                            ' the subtipo array, and it reads the Real reply at
                                            ' nIndice.
                                            If xlumRespuestaConsultarConceptosReal.tipo(nIndice).subtipo Is Nothing Then
                                                lumLeerPropiedad = "0"
                                            Else
                                                lumLeerPropiedad = xlumRespuestaConsultarConceptosReal.tipo(nIndice).subtipo.Length
                                            End If
                                        Case Else
                                            ' lumAFIP.SubTipoBonificacionPenalizacion pairs with
                                            ' the Real reply. The segment roles and both indexes
                                            ' work as in Test mode.
                                            MiPropiedad = GetType(lumAFIP.SubTipoBonificacionPenalizacion).GetProperty(aVrItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            valor = MiPropiedad.GetValue(xlumRespuestaConsultarConceptosReal.tipo(nIndice).subtipo(nSubIndice), Nothing)
                                            lumLeerPropiedad = valor.ToString
                                    End Select
                                Case Else
                                    MiPropiedad = GetType(lumAFIP.TipoBonificacionPenalizacionRespuesta).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    valor = MiPropiedad.GetValue(xlumRespuestaConsultarConceptosReal.tipo(nIndice), Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    End If

                ' All three method names read the same stored reply field,
                ' xlumRespuestaLiquidacion in Test mode or xlumRespuestaLiquidacionReal otherwise.
                Case "lumGenerarLiquidacion".ToUpper, "lumconsultarLiquidacionPorCae".ToUpper, "lumconsultarLiquidacionPorNroComprobante".ToUpper    ' LUMConsultarLiquidacion
                    ' The value read does not depend on which of the three method names is passed.
                    ' Only Modo decides which stored field is used.
                    If Modo = modoFiscal.Test Then
                        Try
                            ' This branch has no check for a missing reply. Reading any path while
                            ' the stored reply is Nothing throws and is recorded as error 199.
                            Select Case aVrOb 'Busco por Valor
                                ' Paths under LIQUIDACION go one level deeper per segment.
                                ' LIQUIDACION.<part>.<name> reads a property of that part.
                                ' LIQUIDACION.<name>, for any second segment without its own Case,
                                ' reads a property of liquidacion itself.
                                Case "liquidacion".ToUpper
                                    ' If liquidacion is Nothing, every path below throws on its
                                    ' first member access and is recorded as error 199.
                                    Select Case aVrItms
                                        Case "ajuste".ToUpper
                                            Select Case aVrSbItms
                                                ' This is one of the two places that use the fourth
                                                ' segment. LIQUIDACION.AJUSTE.FORMULARIOPAPEL.<name>
                                                ' reads from formularioPapel. Any other third
                                                ' segment is a property of ajuste itself.
                                                Case "formulariopapel".ToUpper
                                                    MiPropiedad = GetType(lumAFIPTest.LiquidacionAjustePapelSolicitud).GetProperty(aVrSbSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' A Nothing ajuste or formularioPapel throws on the
                                                    ' member access here, giving error 199 instead of an
                                                    ' empty string.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.ajuste.formularioPapel, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                                Case Else
                                                    ' LIQUIDACION.AJUSTE alone leaves the third segment
                                                    ' empty. GetProperty finds no property with an empty
                                                    ' name, and the call records error 199.
                                                    MiPropiedad = GetType(lumAFIPTest.LiquidacionAjustadaSolicitud).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.ajuste, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        ' Mixed-case labels are upper-cased at run time, so they
                                        ' still compare equal to the upper-cased segment.
                                        Case "balanceLitrosPorcentajesSolidos".ToUpper
                                            ' This Select has only Case Else, so every third
                                            ' segment is a property name of
                                            ' balanceLitrosPorcentajesSolidos. A new Case added
                                            ' here would stop that name from reaching the property
                                            ' lookup.
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIPTest.BalanceLitrosPorcentajesSolidosConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.balanceLitrosPorcentajesSolidos, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "bonificacionPenalizacion".ToUpper
                                            Select Case aVrSbItms
                                                Case "itemcantidad".ToUpper()
                                                    ' There is no Nothing check on this count, nor on
                                                    ' the remito and otroImpuesto counts. An array that
                                                    ' is Nothing throws on Length and is recorded as
                                                    ' error 199 instead of returning "0".
                                                    lumLeerPropiedad = xlumRespuestaLiquidacion.liquidacion.bonificacionPenalizacion.Length.ToString
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIPTest.BonificacionPenalizacionConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' The valid nIndice values come from
                                                    ' LIQUIDACION.BONIFICACIONPENALIZACION.ITEMCANTIDAD.
                                                    ' For a count of 2, only 0 and 1 read an entry.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.bonificacionPenalizacion(nIndice), Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "conceptoBasicoMercadoExterno".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    ' Externo and Interno share the
                                                    ' ConceptosBasicosMercadoConsulta type; only the
                                                    ' object read differs.
                                                    MiPropiedad = GetType(lumAFIPTest.ConceptosBasicosMercadoConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.conceptoBasicoMercadoExterno, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "conceptoBasicoMercadoInterno".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIPTest.ConceptosBasicosMercadoConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' This reads conceptoBasicoMercadoInterno. If that
                                                    ' object is Nothing, any property name gives error
                                                    ' 199 instead of an empty string.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.conceptoBasicoMercadoInterno, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        ' Single-object parts such as encabezado ignore nIndice. A
                                        ' path that stops at the part name, like
                                        ' LIQUIDACION.ENCABEZADO, has an empty third segment,
                                        ' finds no property and is recorded as error 199.
                                        Case "encabezado".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIPTest.EncabezadoLiquidacion).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' If encabezado is Nothing, GetValue throws because
                                                    ' an instance property needs a target, and the call
                                                    ' records error 199.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.encabezado, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "remito".ToUpper
                                            Select Case aVrSbItms
                                                Case "itemcantidad".ToUpper()
                                                    lumLeerPropiedad = xlumRespuestaLiquidacion.liquidacion.remito.Length.ToString
                                                Case Else
                                                    ' Remito entries are returned through their own
                                                    ' ToString with no property lookup. Any third
                                                    ' segment other than ITEMCANTIDAD, including an
                                                    ' empty one, reads remito(nIndice).
                                                    lumLeerPropiedad = xlumRespuestaLiquidacion.liquidacion.remito(nIndice).ToString
                                            End Select
                                        Case "otroimpuesto".ToUpper
                                            Select Case aVrSbItms
                                                Case "itemcantidad".ToUpper()
                                                    lumLeerPropiedad = xlumRespuestaLiquidacion.liquidacion.otroImpuesto.Length.ToString
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIPTest.OtroImpuestoConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' Properties are looked up on OtroImpuestoConsulta,
                                                    ' not on the CodigoDescripcion type used by
                                                    ' lumConsultarOtros. Valid names here therefore
                                                    ' follow this type, even though both arrays are
                                                    ' called otroImpuesto.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.otroImpuesto(nIndice), Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select

                                        Case "resumenKgRemitidos".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIPTest.ResumenKgRemitidos).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' resumenKgRemitidos is a single object. nIndice is
                                                    ' ignored, and the third segment names one of its
                                                    ' properties.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.resumenKgRemitidos, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select

                                        Case "resumenTotales".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIPTest.ResumenTotalesLiquidacion).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' resumenTotales is read as a single object, so each
                                                    ' total is fetched by its property name in the third
                                                    ' segment.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.resumenTotales, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select

                                        Case "tambero".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIPTest.TamberoDetalle).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' tambero is a single object, read by the third
                                                    ' segment's property name. nIndice is ignored.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.tambero, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select

                                        ' Under TAMBO, the third segment is either UBICACIONTAMBO,
                                        ' which moves on to the fourth segment, or a property name
                                        ' of tambo.
                                        Case "tambo".ToUpper
                                            Select Case aVrSbItms
                                                Case "ubicaciontambo".ToUpper
                                                    ' LIQUIDACION.TAMBO.UBICACIONTAMBO.<name> reads from
                                                    ' the nested ubicacionTambo object. Any other third
                                                    ' segment is a property of tambo itself.
                                                    MiPropiedad = GetType(lumAFIPTest.UbicacionTambo).GetProperty(aVrSbSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' A Nothing tambo or ubicacionTambo throws here and
                                                    ' is recorded as error 199.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.tambo.ubicacionTambo, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                                Case Else
                                                    ' LIQUIDACION.TAMBO.UBICACIONTAMBO with no fourth
                                                    ' segment takes the branch above, finds no property
                                                    ' with an empty name and records error 199. The
                                                    ' ubicacionTambo object itself is never returned as
                                                    ' text.
                                                    MiPropiedad = GetType(lumAFIPTest.Tambo).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion.tambo, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        ' A second segment equal to any part label above never
                                        ' reaches this lookup, so those parts cannot be returned
                                        ' whole as text. Any other second segment is a property
                                        ' name on LiquidacionDetalle.
                                        Case Else
                                            MiPropiedad = GetType(lumAFIPTest.LiquidacionDetalle).GetProperty(aVrItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion.liquidacion, Nothing)
                                            lumLeerPropiedad = valor.ToString
                                    End Select
                                Case Else
                                    ' Any first segment other than LIQUIDACION reads a top-level
                                    ' property of the reply. nIndice and the later segments are
                                    ' not used here.
                                    MiPropiedad = GetType(lumAFIPTest.LiquidacionDetalleRespuesta).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    ' A property that holds a nested object returns that object's
                                    ' ToString. For a type that does not override it, that is the
                                    ' full type name.
                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacion, Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            ' Settlement reads record the same code and message format as the
                            ' Consultar branches, so callers can handle every failure of this
                            ' method the same way.
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    Else
                        ' This is the production mirror of the Test branch above. Every
                        ' lumAFIPTest type becomes lumAFIP, and every reply field becomes its Real
                        ' counterpart. A change to one branch needs the same change in the other,
                        ' or the two modes will accept different paths.
                        Try
                            Select Case aVrOb 'Busco por Valor
                                Case "liquidacion".ToUpper
                                    Select Case aVrItms
                                        Case "ajuste".ToUpper
                                            Select Case aVrSbItms
                                                Case "formulariopapel".ToUpper
                                                    ' The fourth segment is looked up on
                                                    ' lumAFIP.LiquidacionAjustePapelSolicitud, matching
                                                    ' the formularioPapel of the Real reply.
                                                    MiPropiedad = GetType(lumAFIP.LiquidacionAjustePapelSolicitud).GetProperty(aVrSbSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.ajuste.formularioPapel, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.LiquidacionAjustadaSolicitud).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.ajuste, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "balanceLitrosPorcentajesSolidos".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    ' This is the production balance object. As in Test
                                                    ' mode, only Case Else exists, so every third
                                                    ' segment is taken as a property name.
                                                    MiPropiedad = GetType(lumAFIP.BalanceLitrosPorcentajesSolidosConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.balanceLitrosPorcentajesSolidos, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "bonificacionPenalizacion".ToUpper
                                            Select Case aVrSbItms
                                                Case "itemcantidad".ToUpper()
                                                    lumLeerPropiedad = xlumRespuestaLiquidacionReal.liquidacion.bonificacionPenalizacion.Length.ToString
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.BonificacionPenalizacionConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    ' This production element read takes its valid index
                                                    ' range from the Real reply's
                                                    ' bonificacionPenalizacion count, not from the Test
                                                    ' count.
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.bonificacionPenalizacion(nIndice), Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "conceptoBasicoMercadoExterno".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.ConceptosBasicosMercadoConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.conceptoBasicoMercadoExterno, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "conceptoBasicoMercadoInterno".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.ConceptosBasicosMercadoConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.conceptoBasicoMercadoInterno, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "encabezado".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.EncabezadoLiquidacion).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.encabezado, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "remito".ToUpper
                                            Select Case aVrSbItms
                                                Case "itemcantidad".ToUpper()
                                                    lumLeerPropiedad = xlumRespuestaLiquidacionReal.liquidacion.remito.Length.ToString
                                                Case Else
                                                    ' Each remito entry of the Real reply is returned
                                                    ' through its ToString. An nIndice past the end
                                                    ' records error 199.
                                                    lumLeerPropiedad = xlumRespuestaLiquidacionReal.liquidacion.remito(nIndice).ToString
                                            End Select
                                        Case "otroimpuesto".ToUpper
                                            Select Case aVrSbItms
                                                Case "itemcantidad".ToUpper()
                                                    lumLeerPropiedad = xlumRespuestaLiquidacionReal.liquidacion.otroImpuesto.Length.ToString
                                                Case Else
                                                    ' Production other-tax entries are read through
                                                    ' lumAFIP.OtroImpuestoConsulta, so the accepted
                                                    ' property names follow that type.
                                                    MiPropiedad = GetType(lumAFIP.OtroImpuestoConsulta).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.otroImpuesto(nIndice), Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "resumenKgRemitidos".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.ResumenKgRemitidos).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.resumenKgRemitidos, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "resumenTotales".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.ResumenTotalesLiquidacion).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.resumenTotales, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "tambero".ToUpper
                                            Select Case aVrSbItms
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.TamberoDetalle).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.tambero, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case "tambo".ToUpper
                                            Select Case aVrSbItms
                                                Case "ubicaciontambo".ToUpper
                                                    ' This is the production path for the fourth segment
                                                    ' under TAMBO.UBICACIONTAMBO, read from the Real
                                                    ' reply's nested object.
                                                    MiPropiedad = GetType(lumAFIP.UbicacionTambo).GetProperty(aVrSbSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.tambo.ubicacionTambo, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                                Case Else
                                                    MiPropiedad = GetType(lumAFIP.Tambo).GetProperty(aVrSbItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion.tambo, Nothing)
                                                    lumLeerPropiedad = valor.ToString
                                            End Select
                                        Case Else
                                            ' This is the fallback for second segments without
                                            ' their own Case, looked up on
                                            ' lumAFIP.LiquidacionDetalle.
                                            MiPropiedad = GetType(lumAFIP.LiquidacionDetalle).GetProperty(aVrItms, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                            valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal.liquidacion, Nothing)
                                            lumLeerPropiedad = valor.ToString
                                    End Select
                                Case Else
                                    ' This reads a top-level property of the Real settlement
                                    ' reply. If the reply is Nothing, GetValue throws because an
                                    ' instance property needs a target, so the call ends in error
                                    ' 199.
                                    MiPropiedad = GetType(lumAFIP.LiquidacionDetalleRespuesta).GetProperty(aVrOb, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                    valor = MiPropiedad.GetValue(xlumRespuestaLiquidacionReal, Nothing)
                                    lumLeerPropiedad = valor.ToString
                            End Select
                        Catch ex As Exception
                            ' Production failures use the same code 199. The message is the only
                            ' place that keeps the failing path and index.
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & aVrOb & aVrItms & aVrSbItms & aVrSbSbItms & nIndice.ToString : loblResultado = False
                        End Try
                    End If
            End Select
        End Function
#End Region
    End Class
