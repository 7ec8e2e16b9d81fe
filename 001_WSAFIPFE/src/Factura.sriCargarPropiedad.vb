' Sets one field on one of four certificate objects held by the class, picked by a dotted path and
' by whether Modo is Test. The text "LIMPIAR" resets the error state and replaces all four objects
' with new instances, so it is the way to start a fresh set of values. Any other path gives, in
' its first segment, certificado or certificadoanulacion, and in its second a property that is
' found by reflection ignoring case. The string value is converted to that property's type and
' stored. Any exception is caught, recorded in iUltimoNumeroError and strUltimoMensajeError, and
' turned into a False result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Web.Mail
Imports System.Web.HttpUtility
Imports System.Drawing.Imaging
Imports QRCoder

Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Partial Public Class Factura

    Public Function sriCargarPropiedad(cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As Boolean
        ' The reset check upper-cases the text but does not trim it, so "LIMPIAR" with surrounding
        ' spaces is not a reset and goes through the path parsing below.
        If cTexto.ToUpper = "LIMPIAR" Then
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' Both the Test pair and the non-Test pair are recreated, so a reset clears values in
            ' either mode, whatever Modo is now.
            xsriCertificado = New WSAFIPFEC.sri.certificado
            xsriCertificadoAnulacion = New WSAFIPFEC.sri.certificadoAnulacion
            xsrirealCertificado = New WSAFIPFEC.sri.certificado
            xsrirealCertificadoAnulacion = New WSAFIPFEC.sri.certificadoAnulacion

            Return True

        End If

        Dim bRetorno As Boolean
        Dim cMetodo As String = ""
        Dim cPropiedad As String
        Dim cPropiedadHija As String = ""
        Dim cPropiedadNieta As String = ""
        Dim cPropiedadBisNieta As String = ""
        Dim xTipoAux As String
        Dim xnIndice As Integer

        ' Upper-casing here makes the segment comparisons below case-insensitive. The reflection
        ' lookup then has to rely on IgnoreCase, because the property name it receives is all
        ' capitals.
        cTexto = cTexto.Trim.ToUpper
        cPropiedad = ""
        bRetorno = True
        ' The path is cut at each dot, at most four times, taking one segment per step. For
        ' "A.B.C.D.E" the result is cMetodo "A", cPropiedad "B", cPropiedadHija "C" and
        ' cPropiedadNieta "D". The leftover "E" is dropped.
        xnIndice = cTexto.IndexOf(".")
        If xnIndice >= 0 Then
            cMetodo = cTexto.Substring(0, xnIndice)
            cTexto = cTexto.Substring(xnIndice + 1)
        Else
            cMetodo = cTexto
            cTexto = ""
        End If

        ' When no dot remains, the segment takes all the remaining text and the rest becomes
        ' empty. A one-word path therefore leaves cPropiedad and the later segments as empty
        ' strings.
        xnIndice = cTexto.IndexOf(".")
        If xnIndice >= 0 Then
            cPropiedad = cTexto.Substring(0, xnIndice)
            cTexto = cTexto.Substring(xnIndice + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If

        ' The third and fourth segments are never used to choose a property; they appear only in
        ' the error message built in the Catch blocks.
        xnIndice = cTexto.IndexOf(".")
        If xnIndice >= 0 Then
            cPropiedadHija = cTexto.Substring(0, xnIndice)
            cTexto = cTexto.Substring(xnIndice + 1)
        Else
            cPropiedadHija = cTexto
            cTexto = ""
        End If

        xnIndice = cTexto.IndexOf(".")
        If xnIndice >= 0 Then
            cPropiedadNieta = cTexto.Substring(0, xnIndice)
            cTexto = cTexto.Substring(xnIndice + 1)
        Else
            cPropiedadNieta = cTexto
            cTexto = ""
        End If

        ' Test mode writes to xsriCertificado and xsriCertificadoAnulacion, and any other mode
        ' writes to the xsrireal objects. Apart from the target object, the two branches do the
        ' same steps.
        If Modo = modoFiscal.Test Then
            Try
                ' If cMetodo matches neither name, nothing is written and the function still
                ' returns True.
                Select Case cMetodo
                    Case Is = "certificadoanulacion".ToUpper

                        ' A property whose name ends in "NO" and whose value looks like a boolean
                        ' is redirected to the matching "specified" property, with the value
                        ' inverted. For example, "XNO" with "1" becomes "Xspecified" set to "F",
                        ' which the Boolean case stores as False. With "0" it becomes "T", which
                        ' is stored as True. Values that are not boolean-like keep the original
                        ' name.
                        If Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' Trim removes spaces that sit inside the segment, next to the dots,
                            ' before the last two characters are cut off.
                            cPropiedad = cPropiedad.Trim
                            cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If

                        End If

                        ' If no public instance property has this name, GetProperty returns
                        ' Nothing. The next line then throws, and the Catch below reports error
                        ' 199.
                        Dim cpropSriTest As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.sri.certificadoAnulacion).GetProperty(cPropiedad, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)


                        ' The choice of conversion uses the property type's full name in capitals.
                        ' Any type not listed here receives the raw string.
                        Select Case cpropSriTest.PropertyType.FullName.ToUpper
                            Case Is = "SYSTEM.INT64"
                                ' The integer conversions throw on text that is not numeric or
                                ' does not fit the type. For example, CShort("40000") overflows,
                                ' which gives error 199.
                                cpropSriTest.SetValue(xsriCertificadoAnulacion, CLng(cValor), Nothing)
                            Case Is = "SYSTEM.INT32"
                                cpropSriTest.SetValue(xsriCertificadoAnulacion, CInt(cValor), Nothing)
                            Case Is = "SYSTEM.INT16"
                                cpropSriTest.SetValue(xsriCertificadoAnulacion, CShort(cValor), Nothing)
                            Case Is = "SYSTEM.DECIMAL"
                                ' Numbers are read with the en-US number format, so "." is always
                                ' the decimal separator whatever the machine's culture is. "12.50"
                                ' stores 12.5, and "12,50" reads the comma as a group separator.
                                Dim customCultureDecimal As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                cpropSriTest.SetValue(xsriCertificadoAnulacion, Convert.ToDecimal(cValor, customCultureDecimal), Nothing)
                            Case Is = "SYSTEM.DOUBLE"
                                Dim customCultureDecimal As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                cpropSriTest.SetValue(xsriCertificadoAnulacion, Convert.ToDouble(cValor, customCultureDecimal), Nothing)
                            Case Is = "SYSTEM.DATETIME"
                                ' A date must be exactly eight digits in the form year, month, day
                                ' with no separators. Any other shape throws a FormatException.
                                cpropSriTest.SetValue(xsriCertificadoAnulacion, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case Is = "SYSTEM.BOOLEAN"

                                Dim bValor As Boolean = False
                                ' Only "VERDADERO", "V", "T" and "1" give True, and the letters
                                ' are accepted in any case. Every other value, including "FALSO"
                                ' or an empty string, stores False.
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then bValor = True

                                cpropSriTest.SetValue(xsriCertificadoAnulacion, bValor, Nothing)
                            Case Else
                                ' String properties, and any other type without a case above,
                                ' receive cValor unchanged.
                                cpropSriTest.SetValue(xsriCertificadoAnulacion, cValor, Nothing)
                        End Select

                    Case Is = "certificado".ToUpper
                        If Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cPropiedad = cPropiedad.Trim
                            cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If

                        End If

                        Dim cpropSriTest As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.sri.certificado).GetProperty(cPropiedad, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)


                        Select Case cpropSriTest.PropertyType.FullName.ToUpper
                            Case Is = "SYSTEM.INT64"
                                cpropSriTest.SetValue(xsriCertificado, CLng(cValor), Nothing)
                            Case Is = "SYSTEM.INT32"
                                cpropSriTest.SetValue(xsriCertificado, CInt(cValor), Nothing)
                            Case Is = "SYSTEM.INT16"
                                cpropSriTest.SetValue(xsriCertificado, CShort(cValor), Nothing)
                            Case Is = "SYSTEM.DECIMAL"
                                Dim customCultureDecimal As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                cpropSriTest.SetValue(xsriCertificado, Convert.ToDecimal(cValor, customCultureDecimal), Nothing)
                            Case Is = "SYSTEM.DOUBLE"
                                Dim customCultureDecimal As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                cpropSriTest.SetValue(xsriCertificado, Convert.ToDouble(cValor, customCultureDecimal), Nothing)
                            Case Is = "SYSTEM.DATETIME"
                                cpropSriTest.SetValue(xsriCertificado, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case Is = "SYSTEM.BOOLEAN"

                                Dim bValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then bValor = True

                                cpropSriTest.SetValue(xsriCertificado, bValor, Nothing)
                            Case Else
                                cpropSriTest.SetValue(xsriCertificado, cValor, Nothing)
                        End Select

                End Select


            Catch ex As Exception

                ' Every failure gets the same code, 199. The message joins the exception text with
                ' the path segments and nIndice without separators, so the segments appear run
                ' together.
                Me.iUltimoNumeroError = 199
                Me.strUltimoMensajeError = ex.Message & " error propiedad" & cMetodo & cPropiedad & cPropiedadHija & cPropiedadNieta & nIndice.ToString

                ' Values already set on the object by earlier calls remain; only this one
                ' assignment is lost.
                bRetorno = False


            End Try

        Else
            Try
                Select Case cMetodo
                    ' This is the non-Test counterpart of the anulación branch; it targets
                    ' xsrirealCertificadoAnulacion.
                    Case Is = "certificadoanulacion".ToUpper

                        ' The same "NO"-to-"specified" rewrite and value inversion as in Test mode
                        ' is applied before the lookup.
                        If Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cPropiedad = cPropiedad.Trim
                            cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If

                        End If

                        ' The property is still resolved against the certificadoAnulacion type, so
                        ' the names that can be set are the same in both modes.
                        Dim cpropSri As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.sri.certificadoAnulacion).GetProperty(cPropiedad, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)


                        Select Case cpropSri.PropertyType.FullName.ToUpper
                            Case Is = "SYSTEM.INT64"
                                cpropSri.SetValue(xsrirealCertificadoAnulacion, CLng(cValor), Nothing)
                            Case Is = "SYSTEM.INT32"
                                cpropSri.SetValue(xsrirealCertificadoAnulacion, CInt(cValor), Nothing)
                            Case Is = "SYSTEM.INT16"
                                cpropSri.SetValue(xsrirealCertificadoAnulacion, CShort(cValor), Nothing)
                            Case Is = "SYSTEM.DECIMAL"
                                Dim customCultureDecimal As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                cpropSri.SetValue(xsrirealCertificadoAnulacion, Convert.ToDecimal(cValor, customCultureDecimal), Nothing)
                            Case Is = "SYSTEM.DOUBLE"
                                Dim customCultureDecimal As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                cpropSri.SetValue(xsrirealCertificadoAnulacion, Convert.ToDouble(cValor, customCultureDecimal), Nothing)
                            Case Is = "SYSTEM.DATETIME"
                                ' The same eight-digit date format as in Test mode is required.
                                cpropSri.SetValue(xsrirealCertificadoAnulacion, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case Is = "SYSTEM.BOOLEAN"

                                Dim bValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then bValor = True

                                cpropSri.SetValue(xsrirealCertificadoAnulacion, bValor, Nothing)
                            Case Else
                                cpropSri.SetValue(xsrirealCertificadoAnulacion, cValor, Nothing)
                        End Select

                    ' The non-Test certificado branch writes to xsrirealCertificado, using the
                    ' same conversions as the Test branch.
                    Case Is = "certificado".ToUpper
                        Dim xcPropiedad As String = cPropiedad.ToUpper
                        If Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cPropiedad = cPropiedad.Trim
                            cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If

                        End If

                        ' As in Test mode, an unknown name leaves cpropSri as Nothing and ends in
                        ' error 199.
                        Dim cpropSri As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.sri.certificado).GetProperty(cPropiedad, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)


                        Select Case cpropSri.PropertyType.FullName.ToUpper
                            Case Is = "SYSTEM.INT64"
                                cpropSri.SetValue(xsrirealCertificado, CLng(cValor), Nothing)
                            Case Is = "SYSTEM.INT32"
                                cpropSri.SetValue(xsrirealCertificado, CInt(cValor), Nothing)
                            Case Is = "SYSTEM.INT16"
                                cpropSri.SetValue(xsrirealCertificado, CShort(cValor), Nothing)
                            Case Is = "SYSTEM.DECIMAL"
                                Dim customCultureDecimal As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                cpropSri.SetValue(xsrirealCertificado, Convert.ToDecimal(cValor, customCultureDecimal), Nothing)
                            Case Is = "SYSTEM.DOUBLE"
                                Dim customCultureDecimal As IFormatProvider = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                cpropSri.SetValue(xsrirealCertificado, Convert.ToDouble(cValor, customCultureDecimal), Nothing)
                            Case Is = "SYSTEM.DATETIME"
                                cpropSri.SetValue(xsrirealCertificado, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case Is = "SYSTEM.BOOLEAN"

                                Dim bValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then bValor = True

                                cpropSri.SetValue(xsrirealCertificado, bValor, Nothing)
                            Case Else
                                cpropSri.SetValue(xsrirealCertificado, cValor, Nothing)
                        End Select

                End Select


            Catch ex As Exception

                ' Error reporting is the same as in Test mode, so callers cannot tell from the
                ' code or message which mode failed.
                Me.iUltimoNumeroError = 199
                Me.strUltimoMensajeError = ex.Message & " error propiedad" & cMetodo & cPropiedad & cPropiedadHija & cPropiedadNieta & nIndice.ToString

                bRetorno = False
            End Try
        End If

        ' The result is False only when an exception was caught. A reset, or an unrecognised first
        ' segment, returns True.
        Return bRetorno

    End Function

End Class
