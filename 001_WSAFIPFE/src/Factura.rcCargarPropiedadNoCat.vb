' Fills the non-categorized remito request objects kept in shared Factura fields, one value per
' call. Modo chooses between two parallel sets of generated types: rcAFIPTest objects in the xrc*
' fields in test mode, and rcAFIP objects in the xrcReal* fields otherwise. The caller passes a
' dotted path and a text value. The path is split into up to four uppercase segments, the first
' segment picks the target object, and reflection converts the value to the type of the named
' property. A "LIMPIAR" call must start each new document, and for array targets an ITEMCANTIDAD
' call must come before any item field so that the elements exist. Failures are never thrown to
' the caller; they are recorded in iUltimoNumeroError and strUltimoMensajeError and signalled by a
' False return.
Option Strict Off
Option Explicit On

Imports System.Web
Imports System.Data.SqlClient
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Reflection
Imports System.Globalization



Partial Public Class Factura


    ''' <summary>
    ''' Returns True when the value was stored or the reset done, and False when rcVersion is 1 or
    ''' any step inside the Try threw. nIndice picks the array element for reception and goods paths
    ''' and is ignored for every other path. cTexto must not be Nothing, because its first use comes
    ''' before the Try.
    ''' </summary>
    Public Function rcCargarPropiedadNoCat(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean
        ' Assigning to the function name sets the value that both Exit Function and the normal end
        ' return. It stays False until the path has been parsed.
        rcCargarPropiedadNoCat = False


        ' With rcVersion 1 the call is refused before any state is touched, so even the reset is
        ' rejected.
        Select Case rcVersion
            Case 1
                Return False
        End Select



        ' This comparison runs before the Trim further down. A padded " limpiar" therefore misses
        ' the reset and is later treated as a property name, which fails and returns False.
        If cTexto.ToUpper = "LIMPIAR" Then
            ' The reset also clears the last error, so errors from a previous document do not
            ' carry over into the new one.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            ' Both the test and the production remito are rebuilt whatever Modo is, so changing
            ' mode after a reset still finds a fresh empty object.
            xrcRemitoNoCat = New rcAFIPTest.RemitoNoCategType
            xrcRealRemitoNoCat = New rcAFIP.RemitoNoCategType

            xrcAutorizarRemito = Nothing
            ' ReDim(0) leaves a one-slot array whose slot is Nothing. Setting an item field before
            ' ITEMCANTIDAD would use that null slot as the target, and the failure would be
            ' reported as error 199.
            ReDim xrcRegistrarRecepcionMercaderia(0)

            ' The production fields are reset in the same way as the test ones, keeping both sets
            ' in step.
            xrcRealAutorizarRemito = Nothing
            ReDim xrcRealRegistrarRecepcionMercaderia(0)

            Return True
        End If


        ' Holds up to four path segments. The fourth segment is parsed but only ever appears in
        ' the error message.
        Dim cProp1 As String
        Dim cProp2 As String
        Dim cProp3 As String
        Dim cProp4 As String
        Dim i, j As Integer
        Dim cTipo As String
        Dim cTipoReal As String

        cProp1 = ""
        cProp2 = ""
        cProp3 = ""
        cProp4 = ""

        ' Upper-casing here is what lets the Case labels below, written as lowercase literals with
        ' ToUpper, match any casing the caller used.
        cTexto = cTexto.Trim.ToUpper
        cTipo = ""

        ' Set before dispatch so that paths ending in Exit Function, such as ITEMCANTIDAD, report
        ' success. Only the Catch turns the result back to False.
        rcCargarPropiedadNoCat = True


        ' Each of the four blocks cuts the text before the next dot into a segment and keeps the
        ' rest. For example, "VIAJE.VEHICULO.X" gives cProp1 "VIAJE", cProp2 "VEHICULO", cProp3
        ' "X" and cProp4 "". Text with no dot becomes the current segment whole, and the later
        ' segments stay empty.
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cProp1 = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cProp1 = cTexto
            cTexto = ""
        End If


        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cProp2 = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cProp2 = cTexto
            cTexto = ""
        End If

        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cProp3 = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cProp3 = cTexto
            cTexto = ""
        End If


        ' Whatever follows a fourth dot is discarded here: "A.B.C.D.E" leaves cProp4 as "D", and
        ' "E" is lost.
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cProp4 = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cProp4 = cTexto
            cTexto = ""
        End If


        ' a) Leo mis propiedades, arrays primer nivel que soporta la entidad

        ' 1. strRemitoNoCat


        If Modo = modoFiscal.Test Then

            ' Test-mode writes go to the xrc* fields using rcAFIPTest types. The Else branch
            ' further down repeats the same logic for xrcReal* fields and rcAFIP types, so a
            ' change made to one branch normally needs the same change in the other.
            Try

                ' The first segment selects the target. Any name not listed as a Case falls to the
                ' final branch and is taken as a field of the remito itself.
                Select Case cProp1

                    Case "registrarrecepcionmercaderia".ToUpper

                        ' Creates a one-slot array if the field is Nothing, which happens after
                        ' ITEMCANTIDAD 0. The slot itself stays Nothing, so item fields still need
                        ' a prior ITEMCANTIDAD.
                        If xrcRegistrarRecepcionMercaderia Is Nothing Then ReDim xrcRegistrarRecepcionMercaderia(0)

                        Dim q As Integer
                        Select Case cProp2

                            ' Sizes the reception array. A value of 3 gives elements 0 to 2, each
                            ' a new RecepcionMercaderiaType, and discards any earlier items. A
                            ' value of 0 sets the field to Nothing. A non-numeric value makes CInt
                            ' throw, and the error is caught below.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xrcRegistrarRecepcionMercaderia = Nothing
                                Else
                                    ReDim xrcRegistrarRecepcionMercaderia(CInt(cValor) - 1)
                                    For q = 0 To CInt(cValor) - 1
                                        xrcRegistrarRecepcionMercaderia(q) = New rcAFIPTest.RecepcionMercaderiaType
                                    Next
                                End If
                                Exit Function
                        End Select

                        ' A field name ending in NO, given a yes/no value, is redirected to the
                        ' matching ...specified flag with its meaning inverted. For example, "XNO"
                        ' with "V" becomes property "Xspecified" with "F" and is stored as False,
                        ' while "XNO" with "0" or "FALSO" becomes "T" and is stored as True. Any
                        ' other value leaves the name unchanged.
                        If Right(cProp2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cProp2 = cProp2.Trim
                            cProp2 = cProp2.Substring(0, cProp2.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim p As PropertyInfo
                        ' GetProperty ignores case, so both the upper-cased segment and the
                        ' mixed-case "...specified" name match. An unknown name returns Nothing,
                        ' the next line then throws, and the call ends as error 199.
                        p = GetType(rcAFIPTest.RecepcionMercaderiaType).GetProperty(cProp2, BindingFlags.IgnoreCase Or _
                            BindingFlags.Instance Or _
                            BindingFlags.Public)

                        ' The conversion is chosen from the property's full CLR type name. Each
                        ' case below writes to the element at nIndice.
                        Select Case p.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' nIndice must fall inside the array sized by ITEMCANTIDAD. With a
                                ' count of 3, index 3 throws and is reported through the Catch.
                                p.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), CLng(cValor), Nothing)

                            Case "SYSTEM.INT32"
                                p.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), CInt(cValor), Nothing)

                            Case "SYSTEM.INT16"
                                p.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                ' en-US fixes the dot as the decimal separator whatever the server
                                ' culture is, so "12.5" gives 12.5. A comma is read as a thousands
                                ' separator, so "12,5" gives 125.
                                Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                Dim numformat As NumberFormatInfo = culture.NumberFormat
                                p.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), Convert.ToDecimal(cValor, numformat), Nothing)

                            Case "SYSTEM.DATETIME"
                                ' Dates must be exactly eight digits in year-month-day order.
                                ' Separators or any other layout make ParseExact throw.
                                p.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"
                                Dim v As Boolean = False
                                ' Only "VERDADERO", "V" and "T" in any case, or "1", count as
                                ' true. Anything else, including an empty value, stores False.
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    v = True
                                End If
                                p.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), v, Nothing)

                            Case Else
                                ' Properties of any other type receive the raw string. SetValue
                                ' throws when the property cannot accept a String, and that error
                                ' is reported through the Catch.
                                p.SetValue(xrcRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)

                        End Select

                    Case "autorizarremito".ToUpper
                        ' Cleared first so that, if CInt fails on an unrecognized value, the field
                        ' is left Nothing rather than keeping the previous choice.
                        xrcAutorizarRemito = Nothing
                        ' "A" and "D", in any case, map to the named enum members. Any other value
                        ' is read as the numeric enum value.
                        Select Case cValor.ToUpper
                            Case "A"
                                xrcAutorizarRemito = rcAFIPTest.AutorizacionSimpleType.A
                            Case "D"
                                xrcAutorizarRemito = rcAFIPTest.AutorizacionSimpleType.D
                            Case Else
                                xrcAutorizarRemito = CInt(cValor)
                        End Select


                    ' Four spellings of the goods array are accepted, and all of them address the
                    ' same arrayMercaderias field.
                    Case "arrayMercaderia".ToUpper,
                            "mercaderia".ToUpper,
                            "arrayMercaderias".ToUpper,
                            "mercaderias".ToUpper
                        ' Lazily creates the same kind of one-slot array as the reception path.
                        ' Its slot is Nothing until ITEMCANTIDAD fills it.
                        If xrcRemitoNoCat.arrayMercaderias Is Nothing Then
                            Dim obj() As rcAFIPTest.MercaderiaType = New rcAFIPTest.MercaderiaType(0) {}
                            xrcRemitoNoCat.arrayMercaderias = obj
                        End If
                        Dim u As Integer
                        Select Case cProp2

                            ' A value of 2 builds a new two-element array of fresh MercaderiaType
                            ' objects and returns, replacing any earlier goods. A value of 0
                            ' removes the array entirely.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xrcRemitoNoCat.arrayMercaderias = Nothing
                                Else
                                    Dim obj() As rcAFIPTest.MercaderiaType = New rcAFIPTest.MercaderiaType(CInt(cValor) - 1) {}
                                    xrcRemitoNoCat.arrayMercaderias = obj
                                    For u = 0 To CInt(cValor) - 1
                                        xrcRemitoNoCat.arrayMercaderias(u) = New rcAFIPTest.MercaderiaType
                                    Next
                                End If
                                Exit Function
                            Case "unidadmedida".ToUpper
                                Select Case CInt(cValor)
                                    Case rcAFIPTest.TipoUnidadSimpleType.Item1
                                    Case rcAFIPTest.TipoUnidadSimpleType.Item0
                                    Case Else
                                End Select
                                Exit Function
                        End Select

                        ' The NO-to-specified inversion here applies to the goods field named in
                        ' the second segment.
                        If Right(cProp2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cProp2 = cProp2.Trim
                            cProp2 = cProp2.Substring(0, cProp2.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim p As PropertyInfo
                        ' The lookup is on MercaderiaType, so cProp2 names a field of a single
                        ' goods item and nIndice chooses which item receives it.
                        p = GetType(rcAFIPTest.MercaderiaType).GetProperty(cProp2, BindingFlags.IgnoreCase Or _
                            BindingFlags.Instance Or _
                            BindingFlags.Public)

                        Select Case p.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' An element that is still Nothing, or an index beyond the array,
                                ' makes SetValue throw; the Catch records it.
                                p.SetValue(xrcRemitoNoCat.arrayMercaderias(nIndice), CLng(cValor), Nothing)

                            Case "SYSTEM.INT32"
                                p.SetValue(xrcRemitoNoCat.arrayMercaderias(nIndice), CInt(cValor), Nothing)

                            Case "SYSTEM.INT16"
                                p.SetValue(xrcRemitoNoCat.arrayMercaderias(nIndice), CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                Dim numformat As NumberFormatInfo = culture.NumberFormat
                                p.SetValue(xrcRemitoNoCat.arrayMercaderias(nIndice), Convert.ToDecimal(cValor, numformat), Nothing)

                            Case "SYSTEM.DATETIME"
                                p.SetValue(xrcRemitoNoCat.arrayMercaderias(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"
                                Dim v As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    v = True
                                End If
                                p.SetValue(xrcRemitoNoCat.arrayMercaderias(nIndice), v, Nothing)

                            Case Else
                                p.SetValue(xrcRemitoNoCat.arrayMercaderias(nIndice), cValor, Nothing)

                        End Select

                    Case "viaje".ToUpper
                        ' The trip object is created on first use, so its fields and the vehicle
                        ' can be set in any order.
                        If xrcRemitoNoCat.viaje Is Nothing Then xrcRemitoNoCat.viaje = New rcAFIPTest.ViajeType
                        Select Case cProp2
                            ' A path such as "VIAJE.VEHICULO.X" sets X on the vehicle. Any other
                            ' second segment is treated as a field of the trip itself.
                            Case "vehiculo".ToUpper
                                ' The vehicle is also created on demand, inside the trip that was
                                ' just ensured.
                                If xrcRemitoNoCat.viaje.vehiculo Is Nothing Then xrcRemitoNoCat.viaje.vehiculo = New rcAFIPTest.VehiculoType

                                ' For vehicle fields the name is in the third segment, so the NO
                                ' rule looks at cProp3 here.
                                If Right(cProp3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cProp3 = cProp3.Trim
                                    cProp3 = cProp3.Substring(0, cProp3.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                Dim pVehiculo As PropertyInfo
                                ' The vehicle field is found by name on VehiculoType, ignoring
                                ' case, just as the other targets are.
                                pVehiculo = GetType(rcAFIPTest.VehiculoType).GetProperty(cProp3, BindingFlags.IgnoreCase Or _
                                    BindingFlags.Instance Or _
                                    BindingFlags.Public)

                                Select Case pVehiculo.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        pVehiculo.SetValue(xrcRemitoNoCat.viaje.vehiculo, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        pVehiculo.SetValue(xrcRemitoNoCat.viaje.vehiculo, CInt(cValor), Nothing)

                                    Case "SYSTEM.INT16"
                                        pVehiculo.SetValue(xrcRemitoNoCat.viaje.vehiculo, CShort(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                        Dim numformat As NumberFormatInfo = culture.NumberFormat
                                        pVehiculo.SetValue(xrcRemitoNoCat.viaje.vehiculo, Convert.ToDecimal(cValor, numformat), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        pVehiculo.SetValue(xrcRemitoNoCat.viaje.vehiculo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"
                                        Dim v As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            v = True
                                        End If
                                        pVehiculo.SetValue(xrcRemitoNoCat.viaje.vehiculo, v, Nothing)

                                    Case Else
                                        pVehiculo.SetValue(xrcRemitoNoCat.viaje.vehiculo, cValor, Nothing)

                                End Select

                                ' Returning here keeps the trip-level setter below from trying
                                ' "VEHICULO" as a trip field name.
                                Exit Function

                        End Select

                        ' Reached by every trip path except the vehicle one; the trip field name
                        ' is in cProp2.
                        If Right(cProp2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cProp2 = cProp2.Trim
                            cProp2 = cProp2.Substring(0, cProp2.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim p As PropertyInfo
                        ' Looks up the field on ViajeType, the type of the trip object ensured
                        ' above.
                        p = GetType(rcAFIPTest.ViajeType).GetProperty(cProp2, BindingFlags.IgnoreCase Or _
                            BindingFlags.Instance Or _
                            BindingFlags.Public)

                        Select Case p.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                p.SetValue(xrcRemitoNoCat.viaje, CLng(cValor), Nothing)

                            Case "SYSTEM.INT32"
                                p.SetValue(xrcRemitoNoCat.viaje, CInt(cValor), Nothing)

                            Case "SYSTEM.INT16"
                                p.SetValue(xrcRemitoNoCat.viaje, CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                Dim numformat As NumberFormatInfo = culture.NumberFormat
                                p.SetValue(xrcRemitoNoCat.viaje, Convert.ToDecimal(cValor, numformat), Nothing)

                            Case "SYSTEM.DATETIME"
                                p.SetValue(xrcRemitoNoCat.viaje, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"
                                Dim v As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    v = True
                                End If
                                p.SetValue(xrcRemitoNoCat.viaje, v, Nothing)

                            Case Else
                                p.SetValue(xrcRemitoNoCat.viaje, cValor, Nothing)

                        End Select


                    ' "EM" and "MI", in any case, map to named members. Other values go through
                    ' CInt as numeric enum values, and a non-numeric value throws into the Catch.
                    Case "tiporeceptor".ToUpper

                        Select Case cValor.ToUpper
                            Case "EM"
                                xrcRemitoNoCat.tipoReceptor = rcAFIPTest.TipoReceptorSimpleType.EM
                            Case "MI"
                                xrcRemitoNoCat.tipoReceptor = rcAFIPTest.TipoReceptorSimpleType.MI
                            Case Else
                                xrcRemitoNoCat.tipoReceptor = CInt(cValor)
                        End Select


                    Case "tipomovimiento".ToUpper

                        ' Unlike tipoReceptor, the value is not upper-cased here, so only exactly
                        ' "ENV", "PLA", "RED" or "REP" match. A lowercase "env" goes to CInt and
                        ' is reported as error 199.
                        Select Case cValor.ToString
                            Case "ENV"
                                xrcRemitoNoCat.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.ENV
                            Case "PLA"
                                xrcRemitoNoCat.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.PLA
                            Case "RED"
                                xrcRemitoNoCat.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.RED
                            Case "REP"
                                xrcRemitoNoCat.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.REP
                            Case Else
                                xrcRemitoNoCat.tipoMovimiento = CInt(cValor)
                        End Select


                    Case "documentoReceptor".ToUpper
                        ' A blank or all-space value stores 0 instead of failing in CLng, while
                        ' "20" stores 20.
                        If cValor.Trim = "" Then
                            xrcRemitoNoCat.documentoReceptor = 0
                        Else
                            xrcRemitoNoCat.documentoReceptor = CLng(cValor)
                        End If

                    ' Any other first segment is a field of the remito itself. The same NO rule
                    ' applies, this time to cProp1.
                    Case Else
                        If Right(cProp1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cProp1 = cProp1.Trim
                            cProp1 = cProp1.Substring(0, cProp1.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim p As PropertyInfo
                        ' Looks up the field on RemitoNoCategType, with the same type-driven
                        ' conversion used for every other target.
                        p = GetType(rcAFIPTest.RemitoNoCategType).GetProperty(cProp1, BindingFlags.IgnoreCase Or _
                            BindingFlags.Instance Or _
                            BindingFlags.Public)

                        Select Case p.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                p.SetValue(xrcRemitoNoCat, CLng(cValor), Nothing)

                            Case "SYSTEM.INT32"
                                p.SetValue(xrcRemitoNoCat, CInt(cValor), Nothing)

                            Case "SYSTEM.INT16"
                                p.SetValue(xrcRemitoNoCat, CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                Dim numformat As NumberFormatInfo = culture.NumberFormat
                                p.SetValue(xrcRemitoNoCat, Convert.ToDecimal(cValor, numformat), Nothing)

                            Case "SYSTEM.DATETIME"
                                p.SetValue(xrcRemitoNoCat, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"
                                Dim v As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    v = True
                                End If
                                p.SetValue(xrcRemitoNoCat, v, Nothing)

                            Case Else
                                p.SetValue(xrcRemitoNoCat, cValor, Nothing)

                        End Select

                End Select

            Catch ex As Exception
                ' Error 199 covers every failure in this branch. The message joins the exception
                ' text, " error propiedad", the segments without separators and nIndice, so a
                ' failure on "VIAJE.VEHICULO.X" at index 0 ends in "error
                ' propiedadVIAJEVEHICULOX0". Segments renamed by the NO rule appear in their
                ' renamed form.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cProp1 & cProp2 & cProp3 & cProp4 & nIndice.ToString
                ' Values stored by earlier calls are kept; only this call is reported as failed.
                rcCargarPropiedadNoCat = False
            End Try

        Else
            ' CAI y dato productivo

            Try

                ' The production branch dispatches exactly as the test branch does, but every
                ' write goes to the xrcReal* fields and rcAFIP types.
                Select Case cProp1

                    Case "registrarrecepcionmercaderia".ToUpper

                        ' Creates the production reception array as a single Nothing slot, so
                        ' ITEMCANTIDAD has to be sent before any item field.
                        If xrcRealRegistrarRecepcionMercaderia Is Nothing Then ReDim xrcRealRegistrarRecepcionMercaderia(0)

                        Dim q As Integer
                        Select Case cProp2

                            ' Rebuilds the production reception array to the requested count with
                            ' fresh rcAFIP.RecepcionMercaderiaType items; a count of 0 clears it.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xrcRealRegistrarRecepcionMercaderia = Nothing
                                Else
                                    ReDim xrcRealRegistrarRecepcionMercaderia(CInt(cValor) - 1)
                                    For q = 0 To CInt(cValor) - 1
                                        xrcRealRegistrarRecepcionMercaderia(q) = New rcAFIP.RecepcionMercaderiaType
                                    Next
                                End If
                                Exit Function
                        End Select

                        ' The name ending in NO is mapped to its ...specified flag with the value
                        ' inverted, the same way as in test mode.
                        If Right(cProp2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cProp2 = cProp2.Trim
                            cProp2 = cProp2.Substring(0, cProp2.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim p As PropertyInfo
                        ' The field name must exist on the production RecepcionMercaderiaType; a
                        ' missing name leaves p as Nothing and the call fails with error 199.
                        p = GetType(rcAFIP.RecepcionMercaderiaType).GetProperty(cProp2, BindingFlags.IgnoreCase Or _
                            BindingFlags.Instance Or _
                            BindingFlags.Public)

                        Select Case p.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' Writes to the production element at nIndice, which must already
                                ' exist from an ITEMCANTIDAD call.
                                p.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), CLng(cValor), Nothing)

                            Case "SYSTEM.INT32"
                                p.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), CInt(cValor), Nothing)

                            Case "SYSTEM.INT16"
                                p.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                ' Decimal text is parsed with en-US rules here too, so a dot
                                ' separates the decimals.
                                Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                Dim numformat As NumberFormatInfo = culture.NumberFormat
                                p.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), Convert.ToDecimal(cValor, numformat), Nothing)

                            Case "SYSTEM.DATETIME"
                                ' The date text is read as eight digits in year-month-day order.
                                p.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"
                                Dim v As Boolean = False
                                ' The true spellings are the same four as in test mode; everything
                                ' else stores False.
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    v = True
                                End If
                                p.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), v, Nothing)

                            Case Else
                                p.SetValue(xrcRealRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)

                        End Select

                    Case "autorizarremito".ToUpper
                        ' Cleared before parsing so that a failed numeric conversion leaves no
                        ' earlier authorization choice behind.
                        xrcRealAutorizarRemito = Nothing
                        Select Case cValor.ToUpper
                            Case "A"
                                xrcRealAutorizarRemito = rcAFIP.AutorizacionSimpleType.A
                            Case "D"
                                xrcRealAutorizarRemito = rcAFIP.AutorizacionSimpleType.D
                            Case Else
                                xrcRealAutorizarRemito = CInt(cValor)
                        End Select


                    Case "arrayMercaderia".ToUpper,
                            "mercaderia".ToUpper,
                            "arrayMercaderias".ToUpper,
                            "mercaderias".ToUpper

                        ' Ensures the production goods array exists before any item field is
                        ' written.
                        If xrcRealRemitoNoCat.arrayMercaderias Is Nothing Then
                            Dim obj() As rcAFIP.MercaderiaType = New rcAFIP.MercaderiaType(0) {}
                            xrcRealRemitoNoCat.arrayMercaderias = obj
                        End If
                        Dim u As Integer
                        Select Case cProp2

                            ' Sizes the production goods array, creating each item as a new
                            ' rcAFIP.MercaderiaType, and returns.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xrcRealRemitoNoCat.arrayMercaderias = Nothing
                                Else
                                    Dim obj() As rcAFIP.MercaderiaType = New rcAFIP.MercaderiaType(CInt(cValor) - 1) {}
                                    xrcRealRemitoNoCat.arrayMercaderias = obj
                                    For u = 0 To CInt(cValor) - 1
                                        xrcRealRemitoNoCat.arrayMercaderias(u) = New rcAFIP.MercaderiaType
                                    Next
                                End If
                                Exit Function
                        End Select

                        If Right(cProp2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cProp2 = cProp2.Trim
                            cProp2 = cProp2.Substring(0, cProp2.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim p As PropertyInfo
                        ' Finds the goods item field on the production MercaderiaType.
                        p = GetType(rcAFIP.MercaderiaType).GetProperty(cProp2, BindingFlags.IgnoreCase Or _
                            BindingFlags.Instance Or _
                            BindingFlags.Public)

                        Select Case p.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' Writes to the production goods item at nIndice; that index must
                                ' be below the count given to ITEMCANTIDAD.
                                p.SetValue(xrcRealRemitoNoCat.arrayMercaderias(nIndice), CLng(cValor), Nothing)

                            Case "SYSTEM.INT32"
                                p.SetValue(xrcRealRemitoNoCat.arrayMercaderias(nIndice), CInt(cValor), Nothing)

                            Case "SYSTEM.INT16"
                                p.SetValue(xrcRealRemitoNoCat.arrayMercaderias(nIndice), CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                Dim numformat As NumberFormatInfo = culture.NumberFormat
                                p.SetValue(xrcRealRemitoNoCat.arrayMercaderias(nIndice), Convert.ToDecimal(cValor, numformat), Nothing)

                            Case "SYSTEM.DATETIME"
                                p.SetValue(xrcRealRemitoNoCat.arrayMercaderias(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"
                                Dim v As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    v = True
                                End If
                                p.SetValue(xrcRealRemitoNoCat.arrayMercaderias(nIndice), v, Nothing)

                            Case Else
                                p.SetValue(xrcRealRemitoNoCat.arrayMercaderias(nIndice), cValor, Nothing)

                        End Select

                    Case "viaje".ToUpper
                        ' The production trip is created on first use, as in test mode.
                        If xrcRealRemitoNoCat.viaje Is Nothing Then xrcRealRemitoNoCat.viaje = New rcAFIP.ViajeType
                        Select Case cProp2
                            ' Vehicle fields are set from the third segment and the call returns
                            ' immediately afterwards.
                            Case "vehiculo".ToUpper
                                If xrcRealRemitoNoCat.viaje.vehiculo Is Nothing Then xrcRealRemitoNoCat.viaje.vehiculo = New rcAFIP.VehiculoType

                                If Right(cProp3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cProp3 = cProp3.Trim
                                    cProp3 = cProp3.Substring(0, cProp3.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                Dim pVehiculo As PropertyInfo
                                ' Looks up the vehicle field on the production VehiculoType by the
                                ' third segment, ignoring case.
                                pVehiculo = GetType(rcAFIP.VehiculoType).GetProperty(cProp3, BindingFlags.IgnoreCase Or _
                                    BindingFlags.Instance Or _
                                    BindingFlags.Public)

                                Select Case pVehiculo.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        pVehiculo.SetValue(xrcRealRemitoNoCat.viaje.vehiculo, CLng(cValor), Nothing)

                                    Case "SYSTEM.INT32"
                                        pVehiculo.SetValue(xrcRealRemitoNoCat.viaje.vehiculo, CInt(cValor), Nothing)

                                    Case "SYSTEM.INT16"
                                        pVehiculo.SetValue(xrcRealRemitoNoCat.viaje.vehiculo, CShort(cValor), Nothing)

                                    Case "SYSTEM.DECIMAL"
                                        Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                        Dim numformat As NumberFormatInfo = culture.NumberFormat
                                        pVehiculo.SetValue(xrcRealRemitoNoCat.viaje.vehiculo, Convert.ToDecimal(cValor, numformat), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        pVehiculo.SetValue(xrcRealRemitoNoCat.viaje.vehiculo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"
                                        Dim v As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            v = True
                                        End If
                                        pVehiculo.SetValue(xrcRealRemitoNoCat.viaje.vehiculo, v, Nothing)

                                    Case Else
                                        pVehiculo.SetValue(xrcRealRemitoNoCat.viaje.vehiculo, cValor, Nothing)

                                End Select

                                ' Returning here keeps "VEHICULO" from reaching the trip-level
                                ' lookup below.
                                Exit Function

                        End Select

                        If Right(cProp2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cProp2 = cProp2.Trim
                            cProp2 = cProp2.Substring(0, cProp2.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim p As PropertyInfo
                        ' Looks up the trip field on the production ViajeType.
                        p = GetType(rcAFIP.ViajeType).GetProperty(cProp2, BindingFlags.IgnoreCase Or _
                            BindingFlags.Instance Or _
                            BindingFlags.Public)

                        Select Case p.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                p.SetValue(xrcRealRemitoNoCat.viaje, CLng(cValor), Nothing)

                            Case "SYSTEM.INT32"
                                p.SetValue(xrcRealRemitoNoCat.viaje, CInt(cValor), Nothing)

                            Case "SYSTEM.INT16"
                                p.SetValue(xrcRealRemitoNoCat.viaje, CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                Dim numformat As NumberFormatInfo = culture.NumberFormat
                                p.SetValue(xrcRealRemitoNoCat.viaje, Convert.ToDecimal(cValor, numformat), Nothing)

                            Case "SYSTEM.DATETIME"
                                p.SetValue(xrcRealRemitoNoCat.viaje, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"
                                Dim v As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    v = True
                                End If
                                p.SetValue(xrcRealRemitoNoCat.viaje, v, Nothing)

                            Case Else
                                p.SetValue(xrcRealRemitoNoCat.viaje, cValor, Nothing)

                        End Select


                    Case "tiporeceptor".ToUpper
                        ' The production receiver type uses the same mapping as in test mode: "EM"
                        ' and "MI" by name, anything else as a number.
                        Select Case cValor.ToUpper
                            Case "EM"
                                xrcRealRemitoNoCat.tipoReceptor = rcAFIP.TipoReceptorSimpleType.EM
                            Case "MI"
                                xrcRealRemitoNoCat.tipoReceptor = rcAFIP.TipoReceptorSimpleType.MI
                            Case Else
                                xrcRealRemitoNoCat.tipoReceptor = CInt(cValor)
                        End Select

                    Case "tipomovimiento".ToUpper
                        ' The movement type again matches only upper-case codes; other text must
                        ' be numeric.
                        Select Case cValor.ToString
                            Case "ENV"
                                xrcRealRemitoNoCat.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.ENV
                            Case "PLA"
                                xrcRealRemitoNoCat.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.PLA
                            Case "RED"
                                xrcRealRemitoNoCat.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.RED
                            Case "REP"
                                xrcRealRemitoNoCat.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.REP
                            Case Else
                                xrcRealRemitoNoCat.tipoMovimiento = CInt(cValor)
                        End Select

                    Case "documentoReceptor".ToUpper
                        ' A blank document value becomes 0 and any other value must convert with
                        ' CLng.
                        If cValor.Trim = "" Then
                            xrcRealRemitoNoCat.documentoReceptor = 0
                        Else
                            xrcRealRemitoNoCat.documentoReceptor = CLng(cValor)
                        End If

                    ' Any other first segment is written directly onto the production remito.
                    Case Else
                        If Right(cProp1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cProp1 = cProp1.Trim
                            cProp1 = cProp1.Substring(0, cProp1.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim p As PropertyInfo
                        ' Looks up the field on the production RemitoNoCategType, ignoring case.
                        p = GetType(rcAFIP.RemitoNoCategType).GetProperty(cProp1, BindingFlags.IgnoreCase Or _
                            BindingFlags.Instance Or _
                            BindingFlags.Public)

                        Select Case p.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                p.SetValue(xrcRealRemitoNoCat, CLng(cValor), Nothing)

                            Case "SYSTEM.INT32"
                                p.SetValue(xrcRealRemitoNoCat, CInt(cValor), Nothing)

                            Case "SYSTEM.INT16"
                                p.SetValue(xrcRealRemitoNoCat, CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim culture As CultureInfo = New CultureInfo("en-US", False)
                                Dim numformat As NumberFormatInfo = culture.NumberFormat
                                p.SetValue(xrcRealRemitoNoCat, Convert.ToDecimal(cValor, numformat), Nothing)

                            Case "SYSTEM.DATETIME"
                                p.SetValue(xrcRealRemitoNoCat, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"
                                Dim v As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    v = True
                                End If
                                p.SetValue(xrcRealRemitoNoCat, v, Nothing)

                            Case Else
                                p.SetValue(xrcRealRemitoNoCat, cValor, Nothing)

                        End Select

                End Select

            Catch ex As Exception
                ' Production failures use the same code 199 and the same message layout as test
                ' mode, so callers handle both modes alike.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cProp1 & cProp2 & cProp3 & cProp4 & nIndice.ToString
                rcCargarPropiedadNoCat = False
            End Try

        End If


    End Function

End Class
