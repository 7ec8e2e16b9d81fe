Imports System.Globalization
Imports System.Reflection

Partial Public Class Factura

    ''' <summary>
    ''' Fills one value of the request that a waybill state-change method sends (cpeAutorizar,
    ''' cpeConfirmarArribo, cpeConfirmacionDefinitiva, cpeDescargadoDestino, cpeDesvio, cpeRechazar,
    ''' cpeAnular, cpeRegresarAOrigen, cpeNuevoDestino, cpeEditar, cpeEditarConfirmada(F),
    ''' cpeInformarContingencia, cpeCerrarContingencia and the by-product ...Emision ones), the
    ''' counterpart of CPELeerPropiedad. It is the request that method sends for the cpeVersion
    ''' set (0 truck, 1 train, 20 and 21 their CPE2 forms, 220 by-products): in test mode the test
    ''' one, in any other mode the production one. cMetodo names the method, cTexto the dotted path
    ''' inside its request (for example "cabecera.nroOrden" or "transporte.dominio"), cValor the
    ''' value as text and nIndice the element of a list. The text "LIMPIAR" starts an empty
    ''' request. Setting a value also marks its ...Specified companion, if it has one. A failure is
    ''' error 199 and returns False.
    ''' </summary>
    Public Function CPECargarPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer) As Boolean
        ' The test request field each method sends: the first one for a cpeVersion that no
        ' "versions:field" after it names.
        Dim cCampos As String
        Select Case cMetodo.Trim.ToUpper
            Case "cpeAutorizar".ToUpper, "autorizarCPEAutomotor".ToUpper
                cCampos = "xcpeAutorizarAutomotorSolicitud 1:xcpeAutorizarFerroviarioSolicitud 20:xcpe2AutorizarAutomotorSolicitud 21:xcpe2AutorizarFerroviarioSolicitud 220:xcpe2AutorizarAutomotorDGSolicitud"
            Case "cpeConfirmarArribo".ToUpper, "confirmarArriboCPE".ToUpper
                cCampos = "xcpeConfirmarArriboSolicitud 20,21:xcpe2ConfirmarArriboSolicitud"
            Case "cpeConfirmacionDefinitiva".ToUpper
                cCampos = "xcpeConfirmacionAutomotorSolicitud 1:xcpeConfirmacionFerroviariaSolicitud 20:xcpe2ConfirmacionAutomotorSolicitud 21:xcpe2ConfirmacionFerroviariaSolicitud 220:xcpe2ConfirmacionAutomotorDGSolicitud"
            Case "cpeDescargadoDestino".ToUpper
                cCampos = "xcpeDescargadoDestinoCPESolicitud 20,21:xcpe2DescargadoDestinoCPESolicitud 220:xcpe2DescargadoDestinoCPEEmisionDestinoDGSolicitud"
            Case "cpeDesvio".ToUpper, "desvioCPEAutomotor".ToUpper
                cCampos = "xcpeDesvioAutomotorSolicitud 1:xcpeDesvioFereviarioSolicitud 20:xcpe2DesvioAutomotorSolicitud 21:xcpe2DesvioFereviarioSolicitud 220:xcpe2DesvioAutomotorDGSolicitud"
            Case "cpeRechazar".ToUpper
                cCampos = "xcpeRechazoCPESolicitud 20,21:xcpe2RechazoCPESolicitud 220:xcpe2RechazarEmisionDG"
            Case "cpeAnular".ToUpper, "anularCPE".ToUpper
                cCampos = "xcpeAnularCPESolicitud 20,21,220,221,240:xcpe2AnularCPESolicitud"
            Case "cpeRegresarAOrigen".ToUpper
                cCampos = "xcpeRegresoOrigenAutomotorSolicitud 1:xcpeRegresoOrigenFerroviarioSolicitud 20:xcpe2RegresoOrigenAutomotorSolicitud 21:xcpe2RegresoOrigenFerroviarioSolicitud 220:xcpe2RegresoOrigenAutomotorDGSolicitud"
            Case "cpeNuevoDestino".ToUpper
                cCampos = "xcpeNuevoDestinoDestinatarioAutmotorSolicitud 1:xcpeNuevoDestinoDestinatarioFerroviariaSolicitud 20:xcpe2NuevoDestinoDestinatarioAutmotorSolicitud 220:xcpe2NuevoDestinoDestinatarioAutmotorDGSolicitud"
            Case "cpeEditar".ToUpper
                cCampos = "xcpeEditarActivaAutomotorSolicitud 1:xcpeEditarActivaFerroviariaSolicitud 20:xcpe2EditarActivaAutomotorSolicitud 220:xcpe2EditarActivaDGAutomotorSolicitud"
            Case "cpeEditarConfirmada".ToUpper
                cCampos = "xcpeEditarCPEConfirmadaAutomotorSolicitud 1:xcpeEditarCPEConfirmadaFerroviariaSolicitud 20:xcpe2EditarCPEConfirmadaAutomotorSolicitud"
            Case "cpeEditarConfirmadaF".ToUpper
                cCampos = "xcpeEditarCPEConfirmadaFerroviariaSolicitud"
            Case "cpeInformarContingencia".ToUpper
                cCampos = "xcpeInformarContingenciaSolicitud"
            Case "cpeCerrarContingencia".ToUpper
                cCampos = "xcpeCerrarContingenciaFerroviariaSolicitud"
            Case "cpeCerrarEmisionContingencia".ToUpper
                cCampos = "xcpe2CerrarContingenciaFerroviariaSolicitud"
            Case "cpeAutorizarEmision".ToUpper
                cCampos = "xcpe2AutorizarEmisionDestinoDGSolicitud"
            Case "cpeAceptarEmision".ToUpper
                cCampos = "xcpe2AceptarEmisionDGSolicitud"
            Case "cpeAceptarEmisionDestino".ToUpper
                cCampos = "xcpe2AceptarEmisionDestinoDGSolicitud"
            Case "cpeRechazarEmision".ToUpper
                cCampos = "xcpe2RechazarEmisionDG"
            Case "cpeNuevoDestinoEmision".ToUpper
                cCampos = "xcpe2NuevoDestinoDestinatarioEmisionDestinoDGSolicitud"
            Case "cpeRegresaraOrigenEmision".ToUpper
                cCampos = "xcpe2RegresoOrigenEmisionDestinoDGSolicitud"
            Case Else
                iUltimoNumeroError = 199
                strUltimoMensajeError = "Método desconocido " & cMetodo
                Return False
        End Select
        Dim cCampo As String = cCampos.Split(" "c)(0)
        For Each cPar As String In cCampos.Split(" "c)
            If Array.IndexOf(cPar.Split(":"c)(0).Split(","c), cpeVersion.ToString) >= 0 Then cCampo = cPar.Split(":"c)(1)
        Next
        ' A production field has "Real" after xcpe or xcpe2; field names differ in casing.
        If Modo <> modoFiscal.Test Then cCampo = cCampo.Insert(If(cCampo.StartsWith("xcpe2"), 5, 4), "Real")

        Dim fiSolicitud As FieldInfo = GetType(Factura).GetField(cCampo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase)
        Dim cRuta As String = cTexto.Trim
        Try
            If cRuta.ToUpper = "LIMPIAR" Or fiSolicitud.GetValue(Me) Is Nothing Then
                fiSolicitud.SetValue(Me, Activator.CreateInstance(fiSolicitud.FieldType))
                If cRuta.ToUpper = "LIMPIAR" Then Return True
            End If

            Dim oObjeto As Object = fiSolicitud.GetValue(Me)
            Dim aPartes() As String = cRuta.Split("."c)
            For i As Integer = 0 To aPartes.Length - 1
                Dim piCampo As PropertyInfo = oObjeto.GetType.GetProperty(aPartes(i), BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                If piCampo Is Nothing Then
                    Throw New ArgumentException("no existe " & aPartes(i))
                End If
                If i < aPartes.Length - 1 Then
                    ' The objects along the path are made on first use and kept until LIMPIAR.
                    Dim oHijo As Object = piCampo.GetValue(oObjeto, Nothing)
                    If oHijo Is Nothing Then
                        oHijo = Activator.CreateInstance(piCampo.PropertyType)
                        piCampo.SetValue(oObjeto, oHijo, Nothing)
                    End If
                    oObjeto = oHijo
                ElseIf piCampo.PropertyType.IsArray Then
                    ' A list grows to hold element nIndice.
                    Dim tElemento As Type = piCampo.PropertyType.GetElementType
                    Dim aLista As Array = piCampo.GetValue(oObjeto, Nothing)
                    If aLista Is Nothing OrElse aLista.Length <= nIndice Then
                        Dim aNueva As Array = Array.CreateInstance(tElemento, nIndice + 1)
                        If aLista IsNot Nothing Then Array.Copy(aLista, aNueva, aLista.Length)
                        aLista = aNueva
                    End If
                    aLista.SetValue(cpeValor(cValor, tElemento), nIndice)
                    piCampo.SetValue(oObjeto, aLista, Nothing)
                Else
                    piCampo.SetValue(oObjeto, cpeValor(cValor, piCampo.PropertyType), Nothing)
                    Dim piEspecificado As PropertyInfo = oObjeto.GetType.GetProperty(piCampo.Name & "Specified", BindingFlags.Instance Or BindingFlags.Public)
                    If piEspecificado IsNot Nothing Then piEspecificado.SetValue(oObjeto, True, Nothing)
                End If
            Next
            Return True
        Catch ex As Exception
            iUltimoNumeroError = 199
            strUltimoMensajeError = ex.Message & " error propiedad " & cTexto & nIndice.ToString
            Return False
        End Try
    End Function

    ' The text of a value as the request field's type, with the conversions of fecCargarPropiedad;
    ' a date may also carry its time (yyyyMMddHHmmss).
    Private Function cpeValor(ByVal cValor As String, ByVal tTipo As Type) As Object
        Select Case tTipo.FullName.ToUpper
            Case "SYSTEM.INT64"
                Return CLng(cValor)
            Case "SYSTEM.INT32"
                Return CInt(cValor)
            Case "SYSTEM.INT16"
                Return CShort(cValor)
            Case "SYSTEM.DECIMAL"
                Return Convert.ToDecimal(cValor, New CultureInfo("en-US", False).NumberFormat)
            Case "SYSTEM.DATETIME"
                Return DateTime.ParseExact(cValor, New String() {"yyyyMMdd", "yyyyMMddHHmmss"}, Nothing, DateTimeStyles.None)
            Case "SYSTEM.BOOLEAN"
                Return cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T"
            Case Else
                Return cValor
        End Select
    End Function

End Class
