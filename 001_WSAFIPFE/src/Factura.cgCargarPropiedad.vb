' Fills the request objects for the authorization calls one field per call, from a dotted path in
' cTexto and a text value in cValor. The first segment picks one of five top-level objects. Later
' segments may step into an array or a child object before naming the property, which is set
' through reflection after converting the text to that property's runtime type. There are two
' parallel sets of fields: one of lpgAFIPTest types and one of lpgAFIP types, and Modo decides
' which set a call fills. Callers size arrays with ITEMCANTIDAD before addressing elements by
' nIndice, and LIMPIAR discards everything.
Option Strict Off
Option Explicit On

Imports System.Web.Script.Serialization

Imports WSAFIPFE.clsParametros
Imports MySql.Data.MySqlClient
Imports WSAFIPFE.Conversiones
Imports WSAFIPFE.clsSignature
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Net.Security
Imports System.Security.Cryptography.Xml

Partial Public Class Factura

    ''' <summary>
    ''' Returns False only when an exception is raised while locating or setting the target.
    ''' Rejected codes and unknown top-level names record error 199 in iUltimoNumeroError and
    ''' strUltimoMensajeError but still return True, so callers must also read those fields. Only
    ''' LIMPIAR clears them, so an error left by an earlier call survives later successful calls.
    ''' nIndice matters only on paths that end inside an array element.
    ''' </summary>
    Public Function cgCargarPropiedad(cTexto As String, cValor As String, nIndice As Integer) As Boolean
        ' colocar propiedad en lugar correcto, 
        If cTexto.ToUpper() = "LIMPIAR" Then
            ' This is the only place in the method where the error code and message go back to
            ' their cleared state. That lets a caller send LIMPIAR, run a whole sequence of calls,
            ' and check for 199 once at the end.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' Limpiar todos los Xl.. para que se cree el objeto uno nuevo
            xlpgCabecera = Nothing
            xlpgplantadepositoelevador = Nothing
            xlpgRetiroTransferencia = Nothing
            xlpgPreexistente = Nothing
            xlpgPreexistenteFusion = Nothing

            ' The Real fields are cleared together with the Test ones whatever Modo currently
            ' holds. After LIMPIAR neither set keeps values from earlier calls, even if the mode
            ' changes before the next object is filled.
            xlpgCabeceraReal = Nothing
            xlpgplantadepositoelevadorReal = Nothing
            xlpgRetiroTransferenciaReal = Nothing
            xlpgPreexistenteReal = Nothing
            xlpgPreexistenteFusionReal = Nothing
            Return True

        End If
        Dim retorno As Boolean

        ' Up to four segments are kept. Text after a fourth dot stays in cTexto and is never read,
        ' and segments that are not present remain empty strings.
        Dim cTextoEstructura, cPropiedad, cPropiedad2, cPropiedad3, cPropiedad4 As String

        cPropiedad = ""
        cPropiedad2 = ""
        cPropiedad3 = ""
        cPropiedad4 = ""
        ' Only the two ends of the whole path are trimmed. Uppercasing lets every Select Case
        ' below compare against uppercase labels whatever case the caller used. A space next to an
        ' inner dot stays part of its segment, and that segment then matches no label and no
        ' property.
        cTexto = cTexto.Trim.ToUpper()
        cTextoEstructura = ""
        ' retorno starts True and is changed only by the two Catch blocks, so every early Return
        ' below hands back True.
        retorno = True

        Dim nPosPunto As Integer
        ' Each of the four blocks takes the text before the next dot as a segment and keeps the
        ' remainder. When no dot is left, the whole remainder becomes the segment and cTexto
        ' becomes empty, so the later blocks yield empty segments. For
        ' PRIMARIA.CALIDAD.DETALLEMUESTRAANALISIS.TIPORUBRO the segments are PRIMARIA, CALIDAD,
        ' DETALLEMUESTRAANALISIS and TIPORUBRO. For PRIMARIA.CTG.ITEMCANTIDAD the fourth segment
        ' is empty.
        nPosPunto = cTexto.IndexOf(".")
        If nPosPunto >= 0 Then
            cPropiedad = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If
        ' The second segment picks, on the primary object, between CTG, CARTAPORTEFERROVIARIA,
        ' CALIDAD and a direct property. On the other objects it is mostly the property name
        ' itself.
        nPosPunto = cTexto.IndexOf(".")
        If nPosPunto >= 0 Then
            cPropiedad2 = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cPropiedad2 = cTexto
            cTexto = ""
        End If
        ' The third segment is either ITEMCANTIDAD when an array is being sized, or the name of a
        ' property on an array element or child object.
        nPosPunto = cTexto.IndexOf(".")
        If nPosPunto >= 0 Then
            cPropiedad3 = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cPropiedad3 = cTexto
            cTexto = ""
        End If
        ' The fourth segment is examined only under CALIDAD.DETALLEMUESTRAANALISIS; every other
        ' branch uses it only in error messages.
        nPosPunto = cTexto.IndexOf(".")
        If nPosPunto >= 0 Then
            cPropiedad4 = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cPropiedad4 = cTexto
            cTexto = ""
        End If

        ' In Test mode the fields without the Real suffix are filled with lpgAFIPTest types. Any
        ' other value of Modo fills the Real fields with lpgAFIP types. Both branches accept the
        ' same path grammar.
        If Modo = modoFiscal.Test Then
            ' Any exception in the dispatch lands in the Catch below and becomes error 199 with a
            ' False result. This covers a failed conversion of cValor, an unknown property name,
            ' or an index outside an array. Fields already assigned by earlier calls are not
            ' rolled back.
            Try
                ' PLANTADEPOSITOELEVADOR, PRIMARIO and PRIMARIA all reach the same primary object.
                ' RETIROTRANSFERENCIA, PREEXISTENTE, PREEXISTENTEFUSION and CABECERA each reach
                ' their own object, and any other first segment is reported by the final Case
                ' Else.
                Select Case cPropiedad
                    '<Parameter Name="xlgInvoice.planta.deposito.elevador" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="DatoComplejo" tipoDato_doc="REF" Desde="1" Hasta="1" />
                    Case "plantadepositoelevador".ToUpper(), "primario".ToUpper(), "primaria".ToUpper()
                        ' The object is created on the first call that names it and reused
                        ' afterwards. Fields set by successive calls therefore accumulate on one
                        ' instance until LIMPIAR.
                        If xlpgplantadepositoelevador Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgplantadepositoelevador = New lpgAFIPTest.CgAutorizarPrimariaType()
                        End If

                        '<Parameter Name="xlgInvoice.planta.deposito.elevador.CTG" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="1..999" tipoDato_doc="TXI" Desde="1" Hasta="999" />
                        Select Case cPropiedad2
                            ' CTG is a repeated element. Its third segment is either ITEMCANTIDAD,
                            ' which allocates the array, or a property name applied to the element
                            ' at nIndice.
                            Case "CTG"
                                ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                                ' complejas
                                Select Case cPropiedad3
                                    ' ITEMCANTIDAD must come before any field of an element,
                                    ' because the element setters index into this array. Sending
                                    ' it again builds a new array and discards every element
                                    ' filled so far.
                                    Case "ITEMCANTIDAD"

                                        ' A count of 0 removes the array instead of leaving an
                                        ' empty one. A count that is not numeric makes CInt throw,
                                        ' which is caught and reported as error 199.
                                        If CInt(cValor) = 0 Then
                                            xlpgplantadepositoelevador.ctg = Nothing
                                        Else
                                            ' With cValor 3, fresh elements are placed at indexes
                                            ' 0, 1 and 2, and later calls address them with
                                            ' nIndice 0 to 2.
                                            Dim Vector(CInt(cValor)) As lpgAFIPTest.CgCTGType   'ubicar y trabajar sobre CgCTG subpropiedad de primer nivel
                                            xlpgplantadepositoelevador.ctg = Vector
                                            ' Each index gets its own new instance, so a property
                                            ' set through one index never shows up on another.
                                            For i As Integer = 0 To CInt(cValor) - 1
                                                xlpgplantadepositoelevador.ctg(i) = New lpgAFIPTest.CgCTGType()
                                            Next
                                        End If
                                        ' Returning here keeps ITEMCANTIDAD from being treated as
                                        ' a property name by the reflection step that follows.
                                        Return retorno
                                End Select
                                ' A segment ending in NO, paired with one of the seven boolean
                                ' tokens, is redirected to a property whose name ends in
                                ' specified, and the value is inverted. For example, segment XNO
                                ' with value V becomes property Xspecified with value F, which the
                                ' Boolean case turns into False. Value 0 becomes T and therefore
                                ' True. A segment ending in NO with any other value is looked up
                                ' unchanged.
                                If Right(cPropiedad3, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad3 = cPropiedad3.Trim()
                                    ' Substring drops exactly the last two characters. A segment
                                    ' that is only NO therefore becomes specified, and the
                                    ' lowercase suffix still matches because the property lookup
                                    ' ignores case.
                                    cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The name is matched without regard to case among the public
                                ' instance properties of CgCTGType. When nothing matches,
                                ' GetProperty returns Nothing, reading PropertyType then throws,
                                ' and the Catch records error 199.
                                Dim propertyCTG As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgCTGType).GetProperty(cPropiedad3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The conversion is chosen by the full type name of the property:
                                ' Int64, Int32, Decimal, DateTime and Boolean each have a case,
                                ' and every other type receives the raw text.
                                Select Case propertyCTG.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        ' nIndice must fall within the array sized by
                                        ' ITEMCANTIDAD. An index past the end, or an array that
                                        ' was never sized, throws and is reported through the
                                        ' Catch.
                                        propertyCTG.SetValue(xlpgplantadepositoelevador.ctg(nIndice), CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyCTG.SetValue(xlpgplantadepositoelevador.ctg(nIndice), CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        ' The en-US number format fixes the period as the decimal
                                        ' separator whatever the server culture, so 1234.56 is
                                        ' read as 1234.56. The False argument makes the culture
                                        ' ignore any user overrides.
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyCTG.SetValue(xlpgplantadepositoelevador.ctg(nIndice), Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        ' The text must be exactly eight digits in year, month,
                                        ' day order. Separators, a time part or any other shape
                                        ' throw FormatException and end as error 199.
                                        propertyCTG.SetValue(xlpgplantadepositoelevador.ctg(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        ' Only VERDADERO, V, T and 1 yield True, with letters
                                        ' compared in any case. Every other text, including TRUE
                                        ' or SI, yields False without raising an error.
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyCTG.SetValue(xlpgplantadepositoelevador.ctg(nIndice), myBool, Nothing)

                                    ' The text is assigned as is, which suits String properties.
                                    ' For a property of any other unlisted type, such as a
                                    ' nullable number, SetValue raises ArgumentException and the
                                    ' Catch records error 199. titularGrano, tipoCertificado and
                                    ' tipoRubro are mapped by code elsewhere in this method and do
                                    ' not reach this step.
                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyCTG.SetValue(xlpgplantadepositoelevador.ctg(nIndice), cValor, Nothing)

                                End Select

                            ' cartaPorteFerroviaria uses the same two steps as CTG: size it with
                            ' ITEMCANTIDAD, then set fields on element nIndice.
                            Case "cartaPorteFerroviaria".ToUpper()
                                ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                                ' complejas
                                Select Case cPropiedad3
                                    Case "ITEMCANTIDAD"

                                        ' Zero drops the array. Any other count also sets the
                                        ' valid range of nIndice for the element setters that
                                        ' follow.
                                        If CInt(cValor) = 0 Then
                                            xlpgplantadepositoelevador.cartaPorteFerroviaria = Nothing
                                        Else
                                            ' With cValor 2, elements are created at indexes 0 and
                                            ' 1.
                                            Dim Vector(CInt(cValor)) As lpgAFIPTest.CgCartaPorteFerroviariaType   'ubicar y trabajar sobre CgCartaPorteFerroviaria subpropiedad de primer nivel
                                            xlpgplantadepositoelevador.cartaPorteFerroviaria = Vector
                                            For i As Integer = 0 To CInt(cValor) - 1
                                                xlpgplantadepositoelevador.cartaPorteFerroviaria(i) = New lpgAFIPTest.CgCartaPorteFerroviariaType()
                                            Next
                                        End If
                                        ' The early return stops the count from reaching the
                                        ' property lookup below.
                                        Return retorno
                                End Select
                                ' The suffix rule is applied to the third segment because these
                                ' properties live directly on the array element.
                                If Right(cPropiedad3, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad3 = cPropiedad3.Trim()
                                    cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against CgCartaPorteFerroviariaType, so a
                                ' property that exists only on CgCTGType is not found here.
                                Dim propertyCartaPorteFerroviaria As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgCartaPorteFerroviariaType).GetProperty(cPropiedad3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyCartaPorteFerroviaria.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        ' The element at nIndice is the target, so the same field
                                        ' name can carry a different value on each element.
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevador.cartaPorteFerroviaria(nIndice), CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevador.cartaPorteFerroviaria(nIndice), CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevador.cartaPorteFerroviaria(nIndice), Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        ' The same eight-digit year, month, day format applies to
                                        ' dates on these elements as to CTG elements.
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevador.cartaPorteFerroviaria(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevador.cartaPorteFerroviaria(nIndice), myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevador.cartaPorteFerroviaria(nIndice), cValor, Nothing)

                                End Select
                            ' CALIDAD is a single child object, not an array. It is created on
                            ' first use, and its own properties ignore nIndice. The
                            ' detalleMuestraAnalisis array beneath it uses the fourth segment.
                            Case "calidad".ToUpper()
                                '<Parameter Name="xlgInvoice.planta.deposito.elevador.calidad" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="DatoComplejo" tipoDato_doc="REF" Desde="1" Hasta="1" />
                                If xlpgplantadepositoelevador.calidad Is Nothing Then
                                    ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                                    ' complejas
                                    xlpgplantadepositoelevador.calidad = New lpgAFIPTest.CgCalidadType()
                                End If
                                '<Parameter Name="xlgInvoice.planta.deposito.elevador.calidad.detalleMuestraAnalisis" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="1..9999" tipoDato_doc="REF" Desde="1" Hasta="9999" />
                                Select Case cPropiedad3
                                    ' On a four-segment path, the fourth segment is ITEMCANTIDAD,
                                    ' TIPORUBRO, or a property of the element at nIndice.
                                    Case "detalleMuestraAnalisis".ToUpper()
                                        Select Case cPropiedad4
                                            ' Sizing works as for CTG but on the array held by
                                            ' calidad. Because calidad was created just above if
                                            ' missing, setting the count never finds a missing
                                            ' parent.
                                            Case "ITEMCANTIDAD"

                                                If CInt(cValor) = 0 Then
                                                    xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis = Nothing
                                                Else
                                                    ' With cValor 5, elements are created at indexes 0
                                                    ' through 4.
                                                    Dim Vector(CInt(cValor)) As lpgAFIPTest.CgDetalleMuestraAnalisisType   'ubicar y trabajar sobre CalidadDetalleMuestraAnalisis subpropiedad de primer nivel
                                                    xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis = Vector
                                                    For i As Integer = 0 To CInt(cValor) - 1
                                                        xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(i) = New lpgAFIPTest.CgDetalleMuestraAnalisisType()
                                                    Next
                                                End If
                                                Return retorno
                                            ' tipoRubro is set from fixed named values of
                                            ' CgTipoRubroType instead of going through reflection.
                                            ' B and R are accepted in any case. Any other code
                                            ' records error 199, leaves the field untouched, and
                                            ' still returns True.
                                            Case "TIPORUBRO"
                                                Select Case cValor.ToUpper()
                                                    Case "B" : xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(nIndice).tipoRubro = lpgAFIPTest.CgTipoRubroType.B
                                                    Case "R" : xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(nIndice).tipoRubro = lpgAFIPTest.CgTipoRubroType.R
                                                    ' The message joins the value and the first two
                                                    ' segments with no separators. For value X under
                                                    ' PRIMARIA.CALIDAD it reads error XPRIMARIACALIDAD.
                                                    Case Else : iUltimoNumeroError = 199 : strUltimoMensajeError = "error " & cValor & cPropiedad & cPropiedad2

                                                End Select
                                                ' Returning here keeps TIPORUBRO from also going
                                                ' through the reflection lookup below.
                                                Return retorno
                                        End Select
                                        ' The suffix rule is applied to the fourth segment, since
                                        ' these properties belong to the analysis element rather
                                        ' than to calidad.
                                        If Right(cPropiedad4, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                            cPropiedad4 = cPropiedad4.Trim()
                                            cPropiedad4 = cPropiedad4.Substring(0, cPropiedad4.Length - 2) + "specified"
                                            'valor negativo - activo no requerido
                                            If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        ' Properties are resolved on CgDetalleMuestraAnalisisType,
                                        ' and each setter below writes into the element chosen by
                                        ' nIndice.
                                        Dim propertyCalidadDetalleMuestraAnalisis As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgDetalleMuestraAnalisisType).GetProperty(cPropiedad4, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case propertyCalidadDetalleMuestraAnalisis.PropertyType.FullName.ToUpper()
                                            Case "SYSTEM.INT64"
                                                ' If the array was never sized through ITEMCANTIDAD
                                                ' it is Nothing, and indexing it throws into the
                                                ' Catch.
                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(nIndice), CLng(cValor), Nothing)

                                            Case "SYSTEM.INT32"
                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(nIndice), CInt(cValor), Nothing)

                                            Case "SYSTEM.DECIMAL"
                                                Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(nIndice), Convert.ToDecimal(cValor, nfi), Nothing)

                                            Case "SYSTEM.DATETIME"

                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim myBool As Boolean = False
                                                If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                    myBool = True
                                                End If

                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(nIndice), myBool, Nothing)

                                            Case Else
                                                'si el tipo de dato no es conocido  
                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevador.calidad.detalleMuestraAnalisis(nIndice), cValor, Nothing)

                                        End Select


                                    ' Any third segment other than detalleMuestraAnalisis is
                                    ' treated as a property of calidad itself, and the fourth
                                    ' segment is ignored on this route.
                                    Case Else
                                        If Right(cPropiedad3, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                            cPropiedad3 = cPropiedad3.Trim()
                                            cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) + "specified"
                                            'valor negativo - activo no requerido
                                            If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        ' The lookup targets CgCalidadType, and the value is
                                        ' written to the single calidad instance.
                                        Dim propertyCalidad As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgCalidadType).GetProperty(cPropiedad3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case propertyCalidad.PropertyType.FullName.ToUpper()
                                            Case "SYSTEM.INT64"
                                                ' No index is involved here, so nIndice has no
                                                ' effect on the fields of calidad.
                                                propertyCalidad.SetValue(xlpgplantadepositoelevador.calidad, CLng(cValor), Nothing)

                                            Case "SYSTEM.INT32"
                                                propertyCalidad.SetValue(xlpgplantadepositoelevador.calidad, CInt(cValor), Nothing)

                                            Case "SYSTEM.DECIMAL"
                                                Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                propertyCalidad.SetValue(xlpgplantadepositoelevador.calidad, Convert.ToDecimal(cValor, nfi), Nothing)

                                            Case "SYSTEM.DATETIME"

                                                propertyCalidad.SetValue(xlpgplantadepositoelevador.calidad, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim myBool As Boolean = False
                                                If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                    myBool = True
                                                End If

                                                propertyCalidad.SetValue(xlpgplantadepositoelevador.calidad, myBool, Nothing)

                                            Case Else
                                                'si el tipo de dato no es conocido  
                                                propertyCalidad.SetValue(xlpgplantadepositoelevador.calidad, cValor, Nothing)

                                        End Select
                                End Select

                            ' Any second segment other than CTG, CARTAPORTEFERROVIARIA and CALIDAD
                            ' names a property of the primary object itself. Third and fourth
                            ' segments are ignored on this route.
                            Case Else
                                ' The suffix rule works on the second segment here. PRIMARIA.XNO
                                ' with value 1 becomes property Xspecified with value F.
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against CgAutorizarPrimariaType, the type of the
                                ' primary object.
                                Dim propertyPlanta As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgAutorizarPrimariaType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyPlanta.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        ' The value lands on the shared primary object, so a later
                                        ' call naming the same property replaces it.
                                        propertyPlanta.SetValue(xlpgplantadepositoelevador, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyPlanta.SetValue(xlpgplantadepositoelevador, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyPlanta.SetValue(xlpgplantadepositoelevador, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyPlanta.SetValue(xlpgplantadepositoelevador, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        ' After the suffix rule, a Boolean reached through an XNO
                                        ' segment ends up True exactly when the caller sent F,
                                        ' FALSO or 0.
                                        propertyPlanta.SetValue(xlpgplantadepositoelevador, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyPlanta.SetValue(xlpgplantadepositoelevador, cValor, Nothing)

                                End Select
                        End Select
                    ' RetiroTransferencia holds a single certificadoDeposito child plus its own
                    ' properties. nIndice plays no part anywhere under this name.
                    Case "RetiroTransferencia".ToUpper()
                        '<Parameter Name="xlgInvoice.retiroTransferencia.certificadoDeposito" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="DatoSimple" tipoDato_doc="TXT" Desde="1" Hasta="1" />
                        If xlpgRetiroTransferencia Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgRetiroTransferencia = New lpgAFIPTest.CgAutorizarRetiroTransferenciaType()
                        End If
                        Select Case cPropiedad2
                            ' certificadoDeposito is a single object, so no array is sized for it.
                            Case "certificadoDeposito".ToUpper()
                                '<Parameter Name="xlgInvoice.retiroTransferencia.certificadoDeposito" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="DatoSimple" tipoDato_doc="TXT" Desde="1" Hasta="1" />
                                Select Case cPropiedad3
                                    ' An ITEMCANTIDAD here is accepted and ignored: no object is
                                    ' created, no error is recorded, and the call returns True.
                                    Case "ITEMCANTIDAD"

                                    Case Else

                                        ' The child is created only when a real property is set. A
                                        ' sequence that only sends ITEMCANTIDAD leaves it Nothing.
                                        If xlpgRetiroTransferencia.certificadoDeposito Is Nothing Then
                                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                                            ' complejas
                                            xlpgRetiroTransferencia.certificadoDeposito = New lpgAFIPTest.CgCertificadoDepositoType()
                                        End If
                                        ' The suffix rule uses the third segment because the
                                        ' target property belongs to certificadoDeposito.
                                        If Right(cPropiedad3, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                            cPropiedad3 = cPropiedad3.Trim()
                                            cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) + "specified"
                                            'valor negativo - activo no requerido
                                            If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        ' The lookup runs against CgCertificadoDepositoType, and
                                        ' the value is written to the single child instance.
                                        Dim propertyCGCertificadoDeposito As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgCertificadoDepositoType).GetProperty(cPropiedad3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case propertyCGCertificadoDeposito.PropertyType.FullName.ToUpper()
                                            Case "SYSTEM.INT64"
                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferencia.certificadoDeposito, CLng(cValor), Nothing)

                                            Case "SYSTEM.INT32"
                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferencia.certificadoDeposito, CInt(cValor), Nothing)

                                            Case "SYSTEM.DECIMAL"
                                                Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferencia.certificadoDeposito, Convert.ToDecimal(cValor, nfi), Nothing)

                                            Case "SYSTEM.DATETIME"

                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferencia.certificadoDeposito, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim myBool As Boolean = False
                                                If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                    myBool = True
                                                End If

                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferencia.certificadoDeposito, myBool, Nothing)

                                            Case Else
                                                'si el tipo de dato no es conocido  
                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferencia.certificadoDeposito, cValor, Nothing)

                                        End Select

                                End Select

                            ' Any other second segment names a property of the retiro object
                            ' itself, so third and fourth segments are ignored.
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against CgAutorizarRetiroTransferenciaType. A
                                ' misspelled name yields Nothing and ends as error 199 through the
                                ' Catch.
                                Dim propertyRetiro As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgAutorizarRetiroTransferenciaType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyRetiro.PropertyType.FullName.ToUpper()

                                    Case "SYSTEM.INT64"
                                        propertyRetiro.SetValue(xlpgRetiroTransferencia, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyRetiro.SetValue(xlpgRetiroTransferencia, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyRetiro.SetValue(xlpgRetiroTransferencia, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyRetiro.SetValue(xlpgRetiroTransferencia, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyRetiro.SetValue(xlpgRetiroTransferencia, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyRetiro.SetValue(xlpgRetiroTransferencia, cValor, Nothing)

                                End Select
                        End Select
                    ' PREEXISTENTE has no nested children here, so every second segment is a
                    ' property of the object itself.
                    Case "preexistente".ToUpper()
                        If xlpgPreexistente Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgPreexistente = New lpgAFIPTest.CgAutorizarPreexistenteType()
                        End If
                        ' The Select has only a Case Else, so every second segment goes to
                        ' reflection and third and fourth segments are ignored.
                        Select Case cPropiedad2
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against CgAutorizarPreexistenteType.
                                Dim propertyPreexistente As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgAutorizarPreexistenteType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyPreexistente.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        propertyPreexistente.SetValue(xlpgPreexistente, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyPreexistente.SetValue(xlpgPreexistente, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyPreexistente.SetValue(xlpgPreexistente, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyPreexistente.SetValue(xlpgPreexistente, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyPreexistente.SetValue(xlpgPreexistente, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyPreexistente.SetValue(xlpgPreexistente, cValor, Nothing)

                                End Select

                        End Select
                    ' PREEXISTENTEFUSION follows the PREEXISTENTE pattern on its own object, and
                    ' the two never share fields.
                    Case "preexistentefusion".ToUpper()
                        If xlpgPreexistenteFusion Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgPreexistenteFusion = New lpgAFIPTest.CgAutorizarPreexistenteFusionType()
                        End If
                        ' With only a Case Else, any second segment, including an empty one, goes
                        ' to the reflection lookup. An empty name matches no property and ends as
                        ' error 199.
                        Select Case cPropiedad2
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against CgAutorizarPreexistenteFusionType.
                                Dim propertyPreexistenteFusion As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgAutorizarPreexistenteFusionType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyPreexistenteFusion.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusion, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusion, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusion, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusion, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusion, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusion, cValor, Nothing)

                                End Select

                        End Select
                    ' CABECERA is a single object whose second segment is either one of two code
                    ' fields or a plain property.
                    Case "cabecera".ToUpper()
                        If xlpgCabecera Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgCabecera = New lpgAFIPTest.CgCabeceraAutorizarType()
                        End If
                        Select Case cPropiedad2
                            ' titularGrano is set from fixed named values: T or P in any case. Any
                            ' other code records error 199, keeps the previous value, and the call
                            ' still returns True.
                            Case "titulargrano".ToUpper()
                                Select Case cValor.ToUpper()
                                    Case "T" : xlpgCabecera.titularGrano = lpgAFIPTest.CgTipoTitularGranoType.T
                                    Case "P" : xlpgCabecera.titularGrano = lpgAFIPTest.CgTipoTitularGranoType.P
                                    Case Else : iUltimoNumeroError = 199 : strUltimoMensajeError = "error " & cValor & cPropiedad & cPropiedad2

                                End Select
                            ' tipoCertificado accepts E, P, R and T in any case and maps each to
                            ' the matching named value of CgTipoCertificadoType.
                            Case "tipocertificado".ToUpper()
                                Select Case cValor.ToUpper()
                                    Case "E" : xlpgCabecera.tipoCertificado = lpgAFIPTest.CgTipoCertificadoType.E
                                    Case "P" : xlpgCabecera.tipoCertificado = lpgAFIPTest.CgTipoCertificadoType.P
                                    Case "R" : xlpgCabecera.tipoCertificado = lpgAFIPTest.CgTipoCertificadoType.R
                                    Case "T" : xlpgCabecera.tipoCertificado = lpgAFIPTest.CgTipoCertificadoType.T
                                    ' For value Z the message reads error
                                    ' ZCABECERATIPOCERTIFICADO, because value and segments are
                                    ' joined without separators.
                                    Case Else : iUltimoNumeroError = 199 : strUltimoMensajeError = "error " & cValor & cPropiedad & cPropiedad2

                                End Select

                            ' Every other second segment is a property of the cabecera object,
                            ' resolved by reflection.
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If
                                ' The lookup runs against CgCabeceraAutorizarType, and the value
                                ' lands on the shared cabecera instance.
                                Dim propertyCabecera As Reflection.PropertyInfo = GetType(lpgAFIPTest.CgCabeceraAutorizarType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyCabecera.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        propertyCabecera.SetValue(xlpgCabecera, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyCabecera.SetValue(xlpgCabecera, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyCabecera.SetValue(xlpgCabecera, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyCabecera.SetValue(xlpgCabecera, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyCabecera.SetValue(xlpgCabecera, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyCabecera.SetValue(xlpgCabecera, cValor, Nothing)

                                End Select
                        End Select

                    ' An unknown first segment records error 199 with every segment and the index
                    ' appended, and the call still returns True. FOO.BAR with nIndice 0 gives
                    ' error propiedadFOOBAR0.
                    Case Else
                        strUltimoMensajeError = "error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString()
                        iUltimoNumeroError = 199

                End Select
            Catch ex As Exception
                ' The exception message comes before the path so the cause is visible. This is the
                ' only way the Test branch produces a False result.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString()
                retorno = False
            End Try
        Else
            ' The Real branch uses the same grammar, but every object is an lpgAFIP type held in a
            ' Real field. Objects filled in Test mode are never touched here.
            Try
                Select Case cPropiedad
                    '<Parameter Name="xlgInvoice.planta.deposito.elevador" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="DatoComplejo" tipoDato_doc="REF" Desde="1" Hasta="1" />
                    Case "plantadepositoelevador".ToUpper(), "primario".ToUpper(), "primaria".ToUpper()
                        ' The primary object for this mode is created on first use and reused
                        ' until LIMPIAR, as in the Test branch.
                        If xlpgplantadepositoelevadorReal Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgplantadepositoelevadorReal = New lpgAFIP.CgAutorizarPrimariaType()
                        End If

                        '<Parameter Name="xlgInvoice.planta.deposito.elevador.CTG" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="1..999" tipoDato_doc="TXI" Desde="1" Hasta="999" />
                        Select Case cPropiedad2
                            ' CTG elements here are lpgAFIP.CgCTGType. The order is the same:
                            ' ITEMCANTIDAD first, then fields per nIndice.
                            Case "CTG"
                                ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                                ' complejas
                                Select Case cPropiedad3
                                    ' The count must be a whole number that CInt accepts.
                                    ' Otherwise the Catch records error 199 and returns False.
                                    Case "ITEMCANTIDAD"

                                        ' Zero leaves ctg as Nothing, and any later element setter
                                        ' for CTG then fails in the Catch until a new count is
                                        ' sent.
                                        If CInt(cValor) = 0 Then
                                            xlpgplantadepositoelevadorReal.ctg = Nothing
                                        Else
                                            ' With cValor 4, elements are created at indexes 0 to
                                            ' 3.
                                            Dim Vector(CInt(cValor)) As lpgAFIP.CgCTGType   'ubicar y trabajar sobre CgCTG subpropiedad de primer nivel
                                            xlpgplantadepositoelevadorReal.ctg = Vector
                                            For i As Integer = 0 To CInt(cValor) - 1
                                                xlpgplantadepositoelevadorReal.ctg(i) = New lpgAFIP.CgCTGType()
                                            Next
                                        End If
                                        Return retorno
                                End Select
                                ' The same inversion applies: segment XNO with value FALSO sets
                                ' Xspecified from T, which becomes True.
                                If Right(cPropiedad3, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad3 = cPropiedad3.Trim()
                                    cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against lpgAFIP.CgCTGType, so names come from
                                ' that type rather than the Test one.
                                Dim propertyCTG As Reflection.PropertyInfo = GetType(lpgAFIP.CgCTGType).GetProperty(cPropiedad3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyCTG.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        ' The element nIndice must already exist in the array
                                        ' built by ITEMCANTIDAD.
                                        propertyCTG.SetValue(xlpgplantadepositoelevadorReal.ctg(nIndice), CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyCTG.SetValue(xlpgplantadepositoelevadorReal.ctg(nIndice), CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        ' The period is the decimal separator here too,
                                        ' independent of the culture the service runs under.
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyCTG.SetValue(xlpgplantadepositoelevadorReal.ctg(nIndice), Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        ' The date text must again be eight digits in year, month,
                                        ' day order.
                                        propertyCTG.SetValue(xlpgplantadepositoelevadorReal.ctg(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        ' Letters are compared uppercased, but 1 is compared as
                                        ' typed. Only the four listed tokens produce True.
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyCTG.SetValue(xlpgplantadepositoelevadorReal.ctg(nIndice), myBool, Nothing)

                                    ' Text reaches the property unchanged, so any non-String type
                                    ' not listed above raises an exception and ends as error 199.
                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyCTG.SetValue(xlpgplantadepositoelevadorReal.ctg(nIndice), cValor, Nothing)

                                End Select

                            ' cartaPorteFerroviaria in this mode is an array of
                            ' lpgAFIP.CgCartaPorteFerroviariaType, sized and filled as in the Test
                            ' branch.
                            Case "cartaPorteFerroviaria".ToUpper()
                                ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                                ' complejas
                                Select Case cPropiedad3
                                    Case "ITEMCANTIDAD"

                                        ' A zero count clears the array, and a new count replaces
                                        ' any elements already filled.
                                        If CInt(cValor) = 0 Then
                                            xlpgplantadepositoelevadorReal.cartaPorteFerroviaria = Nothing
                                        Else
                                            ' With cValor 1, only index 0 exists afterwards, so
                                            ' nIndice must be 0.
                                            Dim Vector(CInt(cValor)) As lpgAFIP.CgCartaPorteFerroviariaType   'ubicar y trabajar sobre CgCartaPorteFerroviaria subpropiedad de primer nivel
                                            xlpgplantadepositoelevadorReal.cartaPorteFerroviaria = Vector
                                            For i As Integer = 0 To CInt(cValor) - 1
                                                xlpgplantadepositoelevadorReal.cartaPorteFerroviaria(i) = New lpgAFIP.CgCartaPorteFerroviariaType()
                                            Next
                                        End If
                                        Return retorno
                                End Select
                                ' The suffix rule applies to the third segment, the element
                                ' property name.
                                If Right(cPropiedad3, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad3 = cPropiedad3.Trim()
                                    cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' A name not found on this type leaves the lookup Nothing, and the
                                ' next line throws into the Catch.
                                Dim propertyCartaPorteFerroviaria As Reflection.PropertyInfo = GetType(lpgAFIP.CgCartaPorteFerroviariaType).GetProperty(cPropiedad3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyCartaPorteFerroviaria.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevadorReal.cartaPorteFerroviaria(nIndice), CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevadorReal.cartaPorteFerroviaria(nIndice), CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevadorReal.cartaPorteFerroviaria(nIndice), Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevadorReal.cartaPorteFerroviaria(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevadorReal.cartaPorteFerroviaria(nIndice), myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyCartaPorteFerroviaria.SetValue(xlpgplantadepositoelevadorReal.cartaPorteFerroviaria(nIndice), cValor, Nothing)

                                End Select
                            ' calidad is created on first use inside the Real primary object and
                            ' is reused for every later CALIDAD path.
                            Case "calidad".ToUpper()
                                '<Parameter Name="xlgInvoice.planta.deposito.elevador.calidad" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="DatoComplejo" tipoDato_doc="REF" Desde="1" Hasta="1" />
                                If xlpgplantadepositoelevadorReal.calidad Is Nothing Then
                                    ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                                    ' complejas
                                    xlpgplantadepositoelevadorReal.calidad = New lpgAFIP.CgCalidadType()
                                End If
                                '<Parameter Name="xlgInvoice.planta.deposito.elevador.calidad.detalleMuestraAnalisis" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="1..9999" tipoDato_doc="REF" Desde="1" Hasta="9999" />
                                Select Case cPropiedad3
                                    ' Only this third segment leads to the analysis array, and
                                    ' only here does the fourth segment decide anything.
                                    Case "detalleMuestraAnalisis".ToUpper()
                                        Select Case cPropiedad4
                                            ' The count must be set before TIPORUBRO or any
                                            ' analysis field, because both index into this array.
                                            Case "ITEMCANTIDAD"

                                                If CInt(cValor) = 0 Then
                                                    xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis = Nothing
                                                Else
                                                    ' With cValor 2, elements are created at indexes 0
                                                    ' and 1.
                                                    Dim Vector(CInt(cValor)) As lpgAFIP.CgDetalleMuestraAnalisisType   'ubicar y trabajar sobre CalidadDetalleMuestraAnalisis subpropiedad de primer nivel
                                                    xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis = Vector
                                                    For i As Integer = 0 To CInt(cValor) - 1
                                                        xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(i) = New lpgAFIP.CgDetalleMuestraAnalisisType()
                                                    Next
                                                End If
                                                Return retorno
                                            ' tipoRubro takes B or R in any case, mapped to
                                            ' lpgAFIP.CgTipoRubroType.
                                            Case "TIPORUBRO"
                                                Select Case cValor.ToUpper()
                                                    Case "B" : xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(nIndice).tipoRubro = lpgAFIP.CgTipoRubroType.B
                                                    Case "R" : xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(nIndice).tipoRubro = lpgAFIP.CgTipoRubroType.R
                                                    ' An unknown code keeps the previous tipoRubro and
                                                    ' reports error 199 without changing the True
                                                    ' result.
                                                    Case Else : iUltimoNumeroError = 199 : strUltimoMensajeError = "error " & cValor & cPropiedad & cPropiedad2

                                                End Select
                                                ' The early return keeps TIPORUBRO from reaching the
                                                ' reflection step.
                                                Return retorno
                                        End Select
                                        ' The fourth segment carries the suffix rule because the
                                        ' property sits on the analysis element.
                                        If Right(cPropiedad4, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                            cPropiedad4 = cPropiedad4.Trim()
                                            cPropiedad4 = cPropiedad4.Substring(0, cPropiedad4.Length - 2) + "specified"
                                            'valor negativo - activo no requerido
                                            If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        ' The lookup runs against
                                        ' lpgAFIP.CgDetalleMuestraAnalisisType, and each setter
                                        ' below writes to element nIndice.
                                        Dim propertyCalidadDetalleMuestraAnalisis As Reflection.PropertyInfo = GetType(lpgAFIP.CgDetalleMuestraAnalisisType).GetProperty(cPropiedad4, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case propertyCalidadDetalleMuestraAnalisis.PropertyType.FullName.ToUpper()
                                            Case "SYSTEM.INT64"
                                                ' Values that are not numeric, or are out of range
                                                ' for Int64, throw in CLng and are reported through
                                                ' the Catch.
                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(nIndice), CLng(cValor), Nothing)

                                            Case "SYSTEM.INT32"
                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(nIndice), CInt(cValor), Nothing)

                                            Case "SYSTEM.DECIMAL"
                                                Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(nIndice), Convert.ToDecimal(cValor, nfi), Nothing)

                                            Case "SYSTEM.DATETIME"

                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim myBool As Boolean = False
                                                If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                    myBool = True
                                                End If

                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(nIndice), myBool, Nothing)

                                            Case Else
                                                'si el tipo de dato no es conocido  
                                                propertyCalidadDetalleMuestraAnalisis.SetValue(xlpgplantadepositoelevadorReal.calidad.detalleMuestraAnalisis(nIndice), cValor, Nothing)

                                        End Select


                                    ' Other third segments are properties of calidad itself, and
                                    ' the fourth segment is ignored.
                                    Case Else
                                        If Right(cPropiedad3, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                            cPropiedad3 = cPropiedad3.Trim()
                                            cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) + "specified"
                                            'valor negativo - activo no requerido
                                            If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        ' The single calidad instance receives the value, so
                                        ' nIndice is not used.
                                        Dim propertyCalidad As Reflection.PropertyInfo = GetType(lpgAFIP.CgCalidadType).GetProperty(cPropiedad3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case propertyCalidad.PropertyType.FullName.ToUpper()
                                            Case "SYSTEM.INT64"
                                                propertyCalidad.SetValue(xlpgplantadepositoelevadorReal.calidad, CLng(cValor), Nothing)

                                            Case "SYSTEM.INT32"
                                                propertyCalidad.SetValue(xlpgplantadepositoelevadorReal.calidad, CInt(cValor), Nothing)

                                            Case "SYSTEM.DECIMAL"
                                                Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                propertyCalidad.SetValue(xlpgplantadepositoelevadorReal.calidad, Convert.ToDecimal(cValor, nfi), Nothing)

                                            Case "SYSTEM.DATETIME"

                                                propertyCalidad.SetValue(xlpgplantadepositoelevadorReal.calidad, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim myBool As Boolean = False
                                                If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                    myBool = True
                                                End If

                                                propertyCalidad.SetValue(xlpgplantadepositoelevadorReal.calidad, myBool, Nothing)

                                            Case Else
                                                'si el tipo de dato no es conocido  
                                                propertyCalidad.SetValue(xlpgplantadepositoelevadorReal.calidad, cValor, Nothing)

                                        End Select
                                End Select

                            ' Other second segments are direct properties of the Real primary
                            ' object.
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against lpgAFIP.CgAutorizarPrimariaType.
                                Dim propertyPlanta As Reflection.PropertyInfo = GetType(lpgAFIP.CgAutorizarPrimariaType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyPlanta.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        propertyPlanta.SetValue(xlpgplantadepositoelevadorReal, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyPlanta.SetValue(xlpgplantadepositoelevadorReal, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyPlanta.SetValue(xlpgplantadepositoelevadorReal, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyPlanta.SetValue(xlpgplantadepositoelevadorReal, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyPlanta.SetValue(xlpgplantadepositoelevadorReal, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyPlanta.SetValue(xlpgplantadepositoelevadorReal, cValor, Nothing)

                                End Select
                        End Select
                    ' The Real retiro object is created on first use and has no array children.
                    Case "RetiroTransferencia".ToUpper()
                        '<Parameter Name="xlgInvoice.retiroTransferencia.certificadoDeposito" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="DatoSimple" tipoDato_doc="TXT" Desde="1" Hasta="1" />
                        If xlpgRetiroTransferenciaReal Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgRetiroTransferenciaReal = New lpgAFIP.CgAutorizarRetiroTransferenciaType()
                        End If
                        Select Case cPropiedad2
                            Case "certificadoDeposito".ToUpper()
                                '<Parameter Name="xlgInvoice.retiroTransferencia.certificadoDeposito" variableInvocada="Factura" tipo="ParametroEntrada" tipoDato="Object" tipoDatoAFIP="DatoSimple" tipoDato_doc="TXT" Desde="1" Hasta="1" />
                                Select Case cPropiedad3
                                    ' As in Test mode, ITEMCANTIDAD under certificadoDeposito does
                                    ' nothing and returns True.
                                    Case "ITEMCANTIDAD"

                                    Case Else

                                        ' certificadoDeposito is created here on the first field
                                        ' set through this path.
                                        If xlpgRetiroTransferenciaReal.certificadoDeposito Is Nothing Then
                                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                                            ' complejas
                                            xlpgRetiroTransferenciaReal.certificadoDeposito = New lpgAFIP.CgCertificadoDepositoType()
                                        End If
                                        If Right(cPropiedad3, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                            cPropiedad3 = cPropiedad3.Trim()
                                            cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) + "specified"
                                            'valor negativo - activo no requerido
                                            If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        ' The lookup runs against
                                        ' lpgAFIP.CgCertificadoDepositoType.
                                        Dim propertyCGCertificadoDeposito As Reflection.PropertyInfo = GetType(lpgAFIP.CgCertificadoDepositoType).GetProperty(cPropiedad3, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case propertyCGCertificadoDeposito.PropertyType.FullName.ToUpper()
                                            Case "SYSTEM.INT64"
                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferenciaReal.certificadoDeposito, CLng(cValor), Nothing)

                                            Case "SYSTEM.INT32"
                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferenciaReal.certificadoDeposito, CInt(cValor), Nothing)

                                            Case "SYSTEM.DECIMAL"
                                                Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferenciaReal.certificadoDeposito, Convert.ToDecimal(cValor, nfi), Nothing)

                                            Case "SYSTEM.DATETIME"

                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferenciaReal.certificadoDeposito, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim myBool As Boolean = False
                                                If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                                    myBool = True
                                                End If

                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferenciaReal.certificadoDeposito, myBool, Nothing)

                                            Case Else
                                                'si el tipo de dato no es conocido  
                                                propertyCGCertificadoDeposito.SetValue(xlpgRetiroTransferenciaReal.certificadoDeposito, cValor, Nothing)

                                        End Select

                                End Select

                            ' Any other second segment is a property of the retiro object,
                            ' resolved by reflection with the suffix rule.
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' A name missing from CgAutorizarRetiroTransferenciaType makes the
                                ' lookup return Nothing and the call return False.
                                Dim propertyRetiro As Reflection.PropertyInfo = GetType(lpgAFIP.CgAutorizarRetiroTransferenciaType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyRetiro.PropertyType.FullName.ToUpper()

                                    Case "SYSTEM.INT64"
                                        propertyRetiro.SetValue(xlpgRetiroTransferenciaReal, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyRetiro.SetValue(xlpgRetiroTransferenciaReal, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyRetiro.SetValue(xlpgRetiroTransferenciaReal, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyRetiro.SetValue(xlpgRetiroTransferenciaReal, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyRetiro.SetValue(xlpgRetiroTransferenciaReal, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyRetiro.SetValue(xlpgRetiroTransferenciaReal, cValor, Nothing)

                                End Select
                        End Select
                    ' The Real preexistente object has only direct properties, reached through the
                    ' second segment.
                    Case "preexistente".ToUpper()
                        If xlpgPreexistenteReal Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgPreexistenteReal = New lpgAFIP.CgAutorizarPreexistenteType()
                        End If
                        ' Every second segment goes to reflection here, since Case Else is the
                        ' only branch.
                        Select Case cPropiedad2
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against lpgAFIP.CgAutorizarPreexistenteType.
                                Dim propertyPreexistente As Reflection.PropertyInfo = GetType(lpgAFIP.CgAutorizarPreexistenteType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyPreexistente.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        propertyPreexistente.SetValue(xlpgPreexistenteReal, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyPreexistente.SetValue(xlpgPreexistenteReal, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyPreexistente.SetValue(xlpgPreexistenteReal, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyPreexistente.SetValue(xlpgPreexistenteReal, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyPreexistente.SetValue(xlpgPreexistenteReal, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyPreexistente.SetValue(xlpgPreexistenteReal, cValor, Nothing)

                                End Select

                        End Select
                    ' The Real fusion object is filled the same way, independently of the
                    ' preexistente object.
                    Case "preexistentefusion".ToUpper()
                        If xlpgPreexistenteFusionReal Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgPreexistenteFusionReal = New lpgAFIP.CgAutorizarPreexistenteFusionType()
                        End If
                        Select Case cPropiedad2
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The lookup runs against
                                ' lpgAFIP.CgAutorizarPreexistenteFusionType.
                                Dim propertyPreexistenteFusion As Reflection.PropertyInfo = GetType(lpgAFIP.CgAutorizarPreexistenteFusionType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyPreexistenteFusion.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusionReal, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusionReal, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusionReal, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusionReal, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusionReal, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyPreexistenteFusion.SetValue(xlpgPreexistenteFusionReal, cValor, Nothing)

                                End Select

                        End Select
                    ' The Real cabecera object is created on first use and shared by all CABECERA
                    ' calls in this mode.
                    Case "cabecera".ToUpper()
                        If xlpgCabeceraReal Is Nothing Then
                            ' Para que se vea el elemento de primer nivel y si tiene hijos tambien se verán las apropiedades
                            ' complejas
                            xlpgCabeceraReal = New lpgAFIP.CgCabeceraAutorizarType()
                        End If
                        Select Case cPropiedad2
                            ' T or P set titularGrano, and other codes only record error 199.
                            Case "titulargrano".ToUpper()
                                Select Case cValor.ToUpper()
                                    Case "T" : xlpgCabeceraReal.titularGrano = lpgAFIP.CgTipoTitularGranoType.T
                                    Case "P" : xlpgCabeceraReal.titularGrano = lpgAFIP.CgTipoTitularGranoType.P
                                    Case Else : iUltimoNumeroError = 199 : strUltimoMensajeError = "error " & cValor & cPropiedad & cPropiedad2

                                End Select
                            ' E, P, R and T map to lpgAFIP.CgTipoCertificadoType. Letter case does
                            ' not matter because the value is uppercased first.
                            Case "tipocertificado".ToUpper()
                                Select Case cValor.ToUpper()
                                    Case "E" : xlpgCabeceraReal.tipoCertificado = lpgAFIP.CgTipoCertificadoType.E
                                    Case "P" : xlpgCabeceraReal.tipoCertificado = lpgAFIP.CgTipoCertificadoType.P
                                    Case "R" : xlpgCabeceraReal.tipoCertificado = lpgAFIP.CgTipoCertificadoType.R
                                    Case "T" : xlpgCabeceraReal.tipoCertificado = lpgAFIP.CgTipoCertificadoType.T
                                    ' A rejected code leaves tipoCertificado as it was and still
                                    ' lets the call return True.
                                    Case Else : iUltimoNumeroError = 199 : strUltimoMensajeError = "error " & cValor & cPropiedad & cPropiedad2

                                End Select

                            ' Remaining second segments are cabecera properties, with the suffix
                            ' rule applied first.
                            Case Else
                                If Right(cPropiedad2, 2).ToUpper() = "NO" And (cValor.ToUpper() = "VERDADERO" Or cValor.ToUpper() = "FALSO" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "F" Or cValor.ToUpper() = "T" Or cValor.ToUpper() = "1" Or cValor.ToUpper() = "0") Then
                                    cPropiedad2 = cPropiedad2.Trim()
                                    cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) + "specified"
                                    'valor negativo - activo no requerido
                                    If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If
                                ' The lookup runs against lpgAFIP.CgCabeceraAutorizarType.
                                Dim propertyCabecera As Reflection.PropertyInfo = GetType(lpgAFIP.CgCabeceraAutorizarType).GetProperty(cPropiedad2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Select Case propertyCabecera.PropertyType.FullName.ToUpper()
                                    Case "SYSTEM.INT64"
                                        propertyCabecera.SetValue(xlpgCabeceraReal, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        propertyCabecera.SetValue(xlpgCabeceraReal, CInt(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim nfi As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        propertyCabecera.SetValue(xlpgCabeceraReal, Convert.ToDecimal(cValor, nfi), Nothing)

                                    Case "SYSTEM.DATETIME"

                                        propertyCabecera.SetValue(xlpgCabeceraReal, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim myBool As Boolean = False
                                        If cValor.ToUpper() = "VERDADERO" Or cValor = "1" Or cValor.ToUpper() = "V" Or cValor.ToUpper() = "T" Then
                                            myBool = True
                                        End If

                                        propertyCabecera.SetValue(xlpgCabeceraReal, myBool, Nothing)

                                    Case Else
                                        'si el tipo de dato no es conocido  
                                        propertyCabecera.SetValue(xlpgCabeceraReal, cValor, Nothing)

                                End Select
                        End Select

                    ' An unknown first segment in this mode is reported the same way and also
                    ' returns True.
                    Case Else
                        strUltimoMensajeError = "error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString()
                        iUltimoNumeroError = 199

                End Select
            Catch ex As Exception
                ' Error 199 with the exception text and the full path is recorded, and only here
                ' does the Real branch return False.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString()
                retorno = False
            End Try
        End If


        ' This point is reached by every branch without an early return. That includes silent ones
        ' such as RETIROTRANSFERENCIA.CERTIFICADODEPOSITO.ITEMCANTIDAD and rejected cabecera
        ' codes, which all return True.
        Return retorno
    End Function


End Class
