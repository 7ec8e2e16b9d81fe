' Compiled only when COM_BUILD is 1, this part of Factura reads reference catalogs from the
' MTXCAService web service and copies each answer into the object's shared result arrays and
' counters. Examples of these catalogs are voucher types, VAT rates, currencies, points of sale
' and active activities. fxConsultarLista needs a valid ticket and builds an auth request from
' cuit, fxtoken and fxsign. It then calls the service operation chosen by strTipo, fills afxEvent
' from the service error, and fills afxLista and its count from whichever typed result came back.
' fxSolicitarCAEAS converts two string arguments to integers and passes them to fxSolicitarCAEA.
#If COM_BUILD = 1 Then
#Region " Imports "
Imports System.Xml.Serialization
Imports System.Web.WebRequestMethods
Imports System.Xml.Schema
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports WSAFIPFEC

#End Region

#Region " Class Factura "
Partial Public Class Factura

#Region "Variables"



#End Region

#Region " Metodos "


#Region "fxConsultarLista"

    ''' <summary>         
    '''  Consulta auxiliares de comprobantes
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' <list type="bullet">
    ''' <item>TIPOSDOCUMENTO</item>
    ''' <item>TIPOSCOMPROBANTE</item>
    ''' <item>ALICUOTASIVA</item>
    ''' <item>CONDICIONESIVA</item>
    ''' <item>MONEDAS</item>
    ''' <item>PUNTOSVENTA</item>
    ''' <item>PUNTOSVENTACAE</item>
    ''' <item>PUNTOSVENTACAEA</item>
    ''' <item>TIPOSTRIBUTO</item>
    ''' <item>TIPOSDATOSADICIONALES</item>
    ''' <item>TIPOACTIVIDADES</item>
    ''' <item>CONDICIONIVARECEPTOR</item>
    ''' </list>
    ''' </remarks>
    Friend Function fxConsultarLista(ByVal strTipo As String, ByVal cDato As String) As Boolean

        ' objret starts True and is only set to False on a missing ticket or an exception. An
        ' unrecognised strTipo therefore still returns True, with an empty list.
        Dim objret As Boolean = True
        ' The counters are zeroed before any check. A rejected or failing call then leaves zero
        ' counts instead of the counts from the previous query.
        fxIndiceItem = 0
        Dim i As Integer = 0
        Dim iAUX As Integer = 0
        ifxListaItemCantidad = 0
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0

        ' Matching is case-insensitive because of this step: "monedas" becomes "MONEDAS" before
        ' either Select Case compares it.
        strTipo = strTipo.ToUpper

        ' Without a valid ticket no service is contacted and the method returns False. The error
        ' fields keep whatever values they already had.
        If fxTicketValido = True Then

            ' Test mode uses the FXTEST proxy types from the imported namespace and leaves the
            ' service at its built-in address. The other branch uses WSAFIPFEC.FXTEST and sets Url
            ' explicitly.
            If Modo = modoFiscal.Test Then

                Dim oTok As FXTEST.AuthRequestType = New FXTEST.AuthRequestType

                ' Any failure while filling the auth request is reported as error 55. Because
                ' objret becomes False, the service call below is skipped.
                Try
                    oTok.cuitRepresentada = Me.cuit
                    oTok.token = fxtoken
                    oTok.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    objret = False
                End Try

                If objret = True Then
                    Try
                        ' Each catalog arrives in a differently typed local, and only the one set
                        ' by the chosen case is non-Nothing. The XML dump and the list copy below
                        ' rely on this: they pick their source by testing these locals in a fixed
                        ' order.
                        Dim oServicio As New FXTEST.MTXCAService
                        Dim oErr As FXTEST.CodigoDescripcionType = Nothing
                        Dim puntosVenta As FXTEST.PuntoVentaType() = Nothing
                        Dim moneda As FXTEST.CodigoDescripcionStringType() = Nothing
                        Dim salida As FXTEST.CodigoDescripcionType() = Nothing
                        Dim CondicionIVA As FXTEST.CodigoDescripcionType() = Nothing
                        ' This local has no initializer, but a reference-type local starts as
                        ' Nothing. The activity copy further down therefore runs only after the
                        ' TIPOACTIVIDADES case.
                        Dim oActividad As FXTEST.ActividadVigenteType()

                        ' An empty ProxyUserName leaves the service's default proxy untouched. Any
                        ' other value makes proxydatos() supply the proxy.
                        If Me.ProxyUserName = "" Then
                        Else
                            oServicio.Proxy = proxydatos()
                        End If

                        Select Case strTipo
                            Case "TIPOSCOMPROBANTE"
                                salida = oServicio.consultarTiposComprobante(oTok, oErr)
                            Case "TIPOSDOCUMENTO"
                                salida = oServicio.consultarTiposDocumento(oTok, oErr)
                            Case "ALICUOTASIVA"
                                salida = oServicio.consultarAlicuotasIVA(oTok, oErr)
                            Case "CONDICIONESIVA"
                                salida = oServicio.consultarCondicionesIVA(oTok, oErr)
                            ' UNIDADESMEDIDA is accepted here even though the summary list omits
                            ' it. It returns the same code and description shape as the other
                            ' catalogs, so it goes through salida.
                            Case "UNIDADESMEDIDA"
                                salida = oServicio.consultarUnidadesMedida(oTok, oErr)
                            Case "MONEDAS"
                                moneda = oServicio.consultarMonedas(oTok, oErr)
                            Case "PUNTOSVENTA"
                                puntosVenta = oServicio.consultarPuntosVenta(oTok, oErr)
                            Case "PUNTOSVENTACAE"
                                puntosVenta = oServicio.consultarPuntosVentaCAE(oTok, oErr)
                            Case "PUNTOSVENTACAEA"
                                puntosVenta = oServicio.consultarPuntosVentaCAEA(oTok, oErr)
                            Case "TIPOSTRIBUTO"
                                salida = oServicio.consultarTiposTributo(oTok, oErr)
                            Case "TIPOSDATOSADICIONALES"
                                salida = oServicio.consultarTiposDatosAdicionales(oTok, oErr)
                            Case "TIPOACTIVIDADES"
                                ' The second argument is passed as Nothing. The result lands in
                                ' oActividad, which is handled separately from salida.
                                oActividad = oServicio.consultarActividadesVigentes(oTok, Nothing, oErr)
                            Case "CONDICIONIVARECEPTOR"
                                ' cDato is used only by this query, as the voucher type code. For
                                ' example "6" gives 6, while "abc" makes CInt throw and the
                                ' request is sent with 0 instead of aborting.
                                Dim oClase As New FXTEST.ConsultaCondicionesIVARequestType
                                Try
                                    oClase.codigoTipoComprobante = CInt(cDato)
                                Catch ex As Exception
                                    oClase.codigoTipoComprobante = 0
                                End Try
                                salida = oServicio.consultarCondicionesIVAReceptor(oTok, oClase, CondicionIVA, oErr)
                            ' Unknown types leave every result local as Nothing. That path ends in
                            ' a zero-count list and a True return.
                            Case Else
                                salida = Nothing
                        End Select

                        ' The raw answer is written as XML only when ArchivoXMLRecibido holds a
                        ' path. A write failure is kept in strArchivoXMLError and does not change
                        ' the return value or the copied lists.
                        Select Case strTipo
                            Case "TIPOSDATOSADICIONALES"
                                If Me.ArchivoXMLRecibido <> "" Then
                                    Try
                                        Dim writer As System.IO.StreamWriter
                                        ' XmlSerializer must be built for the exact array type
                                        ' being written. That is why each case creates its own
                                        ' serializer for the element type it dumps.
                                        Dim x As XmlSerializer = New XmlSerializer(GetType(FXTEST.CodigoDescripcionType()))
                                        writer = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                        x.Serialize(writer, salida)
                                        writer.Close()
                                    Catch ex As Exception
                                        strArchivoXMLError = ex.Message
                                    End Try
                                End If
                            Case "TIPOACTIVIDADES"
                                If Me.ArchivoXMLRecibido <> "" Then
                                    Try
                                        Dim writer As System.IO.StreamWriter
                                        Dim x As XmlSerializer = New XmlSerializer(GetType(FXTEST.ActividadVigenteType()))
                                        writer = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                        x.Serialize(writer, oActividad)
                                        writer.Close()
                                    Catch ex As Exception
                                        strArchivoXMLError = ex.Message
                                    End Try
                                End If
                            Case Else
                                If Me.ArchivoXMLRecibido <> "" Then
                                    Try
                                        Dim writer As System.IO.StreamWriter
                                        Dim x As XmlSerializer = New XmlSerializer(GetType(FXTEST.CodigoDescripcionType()))
                                        ' The default dump writes salida, which also covers
                                        ' CONDICIONIVARECEPTOR and an unknown type (written as
                                        ' Nothing). The serializer is replaced when a currency or
                                        ' point-of-sale array is present, with currencies checked
                                        ' first.
                                        Dim oRespuesta As Object = salida
                                        If moneda IsNot Nothing Then
                                            x = New XmlSerializer(GetType(FXTEST.CodigoDescripcionStringType()))
                                            oRespuesta = moneda
                                        ElseIf puntosVenta IsNot Nothing Then
                                            x = New XmlSerializer(GetType(FXTEST.PuntoVentaType()))
                                            oRespuesta = puntosVenta
                                        End If
                                        writer = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                        x.Serialize(writer, oRespuesta)
                                        writer.Close()
                                    Catch ex As Exception
                                        strArchivoXMLError = ex.Message
                                    End Try
                                End If
                        End Select

                        'Si no hubiese errores, la propiedad Code es 0
                        ReDim afxError(0)

                        ' oErr is a single code/description pair, so the event count is either 0
                        ' or 1. When it is 0, afxEvent still has one empty slot, so readers must
                        ' use the count rather than the array length.
                        If oErr Is Nothing Then
                            ifxEventItemCantidad = 0
                            iAUX = fxEventItemCantidad
                            ReDim afxEvent(0)
                        Else
                            ifxEventItemCantidad = 1
                            iAUX = fxEventItemCantidad
                            ReDim afxEvent(iAUX - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = oErr.codigo
                                afxEvent(i).msg = oErr.descripcion
                            Next
                        End If

                        'Array 1
                        If salida Is Nothing Then
                            'Array 2
                            If moneda Is Nothing Then
                                ' The list source has a fixed priority: salida first, then moneda,
                                ' then puntosVenta. With none of them, afxLista keeps one empty
                                ' slot while the count stays 0.
                                If puntosVenta Is Nothing Then
                                    ifxListaItemCantidad = 0
                                    iAUX = fxListaItemCantidad
                                    ReDim afxLista(0)
                                Else
                                    ' ReDim to Length - 1 sizes the array exactly. Three points of
                                    ' sale give indices 0 to 2, and an empty array from the
                                    ' service gives ReDim(-1), a zero-length array.
                                    ifxListaItemCantidad = puntosVenta.Length
                                    iAUX = fxListaItemCantidad
                                    ReDim afxLista(iAUX - 1)
                                    For i = 0 To fxListaItemCantidad - 1
                                        ' Point-of-sale rows reuse the generic fields. The number
                                        ' goes in codigo, the blocked flag goes in descripcion as
                                        ' "True" or "False", fechaBaja goes in fecha1 as text, and
                                        ' whether that date was specified goes in fecha2.
                                        afxLista(i).codigo = puntosVenta(i).numeroPuntoVenta
                                        afxLista(i).descripcion = puntosVenta(i).bloqueado.ToString
                                        afxLista(i).fecha1 = puntosVenta(i).fechaBaja.ToString
                                        afxLista(i).fecha2 = puntosVenta(i).fechaBajaSpecified.ToString
                                    Next
                                End If
                            Else
                                ifxListaItemCantidad = moneda.Length
                                iAUX = fxListaItemCantidad
                                ReDim afxLista(iAUX - 1)
                                For i = 0 To fxListaItemCantidad - 1
                                    ' Currency codes are strings, so they go in codigo2 while
                                    ' codigo keeps its default value.
                                    afxLista(i).codigo2 = moneda(i).codigo
                                    afxLista(i).descripcion = moneda(i).descripcion
                                Next
                            End If
                        Else
                            ifxListaItemCantidad = salida.Length
                            iAUX = fxListaItemCantidad
                            ReDim afxLista(iAUX - 1)
                            For i = 0 To fxListaItemCantidad - 1
                                afxLista(i).codigo = salida(i).codigo
                                afxLista(i).descripcion = salida(i).descripcion
                            Next
                        End If

                        ' This check runs after the salida, moneda and puntosVenta chain, which
                        ' left only the empty one-slot list for this query. The activities then
                        ' replace that list and its count.
                        If oActividad IsNot Nothing Then
                            ifxListaItemCantidad = oActividad.Length
                            iAUX = fxListaItemCantidad
                            ReDim afxLista(iAUX - 1)
                            For i = 0 To fxListaItemCantidad - 1
                                afxLista(i).codigo = oActividad(i).codigo
                                afxLista(i).descripcion = oActividad(i).descripcion
                            Next
                        End If

                        ' The last-error fields are copied from fxErrorMsg1 and fxErrorCode1 even
                        ' when the call succeeded. Callers therefore see whatever those members
                        ' report after the query.
                        strUltimoMensajeError = Me.fxErrorMsg1
                        iUltimoNumeroError = Me.fxErrorCode1
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        objret = False
                    End Try
                End If
            Else
                '----------------------ENTORNO PRODUCCION

                Dim oTok As WSAFIPFEC.FXTEST.AuthRequestType = New WSAFIPFEC.FXTEST.AuthRequestType
                ' As in test mode, a failure while building the auth request is reported as error
                ' 55 and skips the service call.
                Try
                    oTok.cuitRepresentada = Me.cuit
                    oTok.token = fxtoken
                    oTok.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    objret = False
                End Try

                If objret = True Then
                    Try
                        ' The production branch uses the WSAFIPFEC.FXTEST types. Its result
                        ' handling matches the test branch except that the XML dump is done
                        ' differently.
                        Dim oServicio As New WSAFIPFEC.FXTEST.MTXCAService
                        Dim oErr As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim CondicionIVA As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                        Dim puntosVenta As WSAFIPFEC.FXTEST.PuntoVentaType() = Nothing
                        Dim moneda As WSAFIPFEC.FXTEST.CodigoDescripcionStringType() = Nothing
                        Dim salida As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                        Dim oActividad As WSAFIPFEC.FXTEST.ActividadVigenteType()

                        If Me.ProxyUserName = "" Then
                        Else
                            oServicio.Proxy = proxydatos()
                        End If

                        ' Production calls go to the address held in fxDireccionServicioURL, not
                        ' to the proxy class's built-in address.
                        oServicio.Url = fxDireccionServicioURL

                        Select Case strTipo
                            Case "TIPOSCOMPROBANTE"
                                salida = oServicio.consultarTiposComprobante(oTok, oErr)
                            Case "TIPOSDOCUMENTO"
                                salida = oServicio.consultarTiposDocumento(oTok, oErr)
                            Case "ALICUOTASIVA"
                                salida = oServicio.consultarAlicuotasIVA(oTok, oErr)
                            Case "CONDICIONESIVA"
                                salida = oServicio.consultarCondicionesIVA(oTok, oErr)
                            Case "UNIDADESMEDIDA"
                                salida = oServicio.consultarUnidadesMedida(oTok, oErr)
                            Case "MONEDAS"
                                moneda = oServicio.consultarMonedas(oTok, oErr)
                            Case "PUNTOSVENTA"
                                puntosVenta = oServicio.consultarPuntosVenta(oTok, oErr)
                            Case "PUNTOSVENTACAE"
                                puntosVenta = oServicio.consultarPuntosVentaCAE(oTok, oErr)
                            Case "PUNTOSVENTACAEA"
                                puntosVenta = oServicio.consultarPuntosVentaCAEA(oTok, oErr)
                            Case "TIPOSTRIBUTO"
                                salida = oServicio.consultarTiposTributo(oTok, oErr)
                            Case "TIPOSDATOSADICIONALES"
                                salida = oServicio.consultarTiposDatosAdicionales(oTok, oErr)
                                ' In this branch the XML dump happens inside the call case and
                                ' only for TIPOSDATOSADICIONALES. Other query types write no file
                                ' here.
                                If Me.ArchivoXMLRecibido <> "" Then
                                    Try
                                        Dim writerX As System.IO.StreamWriter
                                        Dim x As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType()))
                                        writerX = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                        x.Serialize(writerX, salida)
                                        writerX.Close()
                                    Catch ex As Exception
                                        strArchivoXMLError = ex.Message
                                    End Try
                                End If
                            Case "TIPOACTIVIDADES"
                                oActividad = oServicio.consultarActividadesVigentes(oTok, Nothing, oErr)
                            Case "CONDICIONIVARECEPTOR"
                                Dim oClase As New WSAFIPFEC.FXTEST.ConsultaCondicionesIVARequestType
                                Try
                                    ' The conversion rule matches the test branch: a non-numeric
                                    ' cDato becomes 0, so the query is still sent.
                                    oClase.codigoTipoComprobante = CInt(cDato)
                                Catch ex As Exception
                                    oClase.codigoTipoComprobante = 0
                                End Try
                                salida = oServicio.consultarCondicionesIVAReceptor(oTok, oClase, CondicionIVA, oErr)
                            Case Else
                                salida = Nothing
                        End Select

                        'Si no hubiese errores, la propiedad Code es 0
                        ReDim afxError(0)

                        ' Event handling matches the test branch: at most one entry, taken from
                        ' oErr, with one empty slot kept when no error came back.
                        If oErr Is Nothing Then
                            ifxEventItemCantidad = 0
                            iAUX = fxEventItemCantidad
                            ReDim afxEvent(0)
                        Else
                            ifxEventItemCantidad = 1
                            iAUX = fxEventItemCantidad
                            ReDim afxEvent(iAUX - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = oErr.codigo
                                afxEvent(i).msg = oErr.descripcion
                            Next
                        End If

                        'Array 1
                        If salida Is Nothing Then
                            'Array 2
                            If moneda Is Nothing Then
                                ' The list priority matches the test branch: salida, then
                                ' currencies, then points of sale, then an empty one-slot list
                                ' with a count of 0.
                                If puntosVenta Is Nothing Then
                                    ifxListaItemCantidad = 0
                                    iAUX = fxListaItemCantidad
                                    ReDim afxLista(0)
                                Else
                                    ifxListaItemCantidad = puntosVenta.Length
                                    iAUX = fxListaItemCantidad
                                    ReDim afxLista(iAUX - 1)
                                    For i = 0 To fxListaItemCantidad - 1
                                        afxLista(i).codigo = puntosVenta(i).numeroPuntoVenta
                                        afxLista(i).descripcion = puntosVenta(i).bloqueado.ToString
                                        afxLista(i).fecha1 = puntosVenta(i).fechaBaja.ToString
                                        afxLista(i).fecha2 = puntosVenta(i).fechaBajaSpecified.ToString
                                    Next
                                End If
                            Else
                                ifxListaItemCantidad = moneda.Length
                                iAUX = fxListaItemCantidad
                                ReDim afxLista(iAUX - 1)
                                For i = 0 To fxListaItemCantidad - 1
                                    afxLista(i).codigo2 = moneda(i).codigo
                                    afxLista(i).descripcion = moneda(i).descripcion
                                Next
                            End If
                        Else
                            ifxListaItemCantidad = salida.Length
                            iAUX = fxListaItemCantidad
                            ReDim afxLista(iAUX - 1)
                            For i = 0 To fxListaItemCantidad - 1
                                afxLista(i).codigo = salida(i).codigo
                                afxLista(i).descripcion = salida(i).descripcion
                            Next
                        End If

                        ' As in the test branch, activities are copied last and replace the empty
                        ' list left by the chain above.
                        If oActividad IsNot Nothing Then
                            ifxListaItemCantidad = oActividad.Length
                            iAUX = fxListaItemCantidad
                            ReDim afxLista(iAUX - 1)
                            For i = 0 To fxListaItemCantidad - 1
                                afxLista(i).codigo = oActividad(i).codigo
                                afxLista(i).descripcion = oActividad(i).descripcion
                            Next
                        End If

                        ' The last-error fields are copied after every successful production call,
                        ' so a previous error message is overwritten here.
                        strUltimoMensajeError = Me.fxErrorMsg1
                        iUltimoNumeroError = Me.fxErrorCode1
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        objret = False
                    End Try
                End If
            End If
        Else
            ' A missing ticket is the only path that returns False without touching the service or
            ' the last-error fields.
            objret = False
        End If

        Return objret

    End Function
#End Region

#End Region

    ''' <summary>
    ''' This wrapper takes its arguments as strings. The implicit conversions turn "12" into 12, and
    ''' non-numeric text throws an InvalidCastException to the caller because nothing here catches
    ''' it.
    ''' </summary>
    Public Function fxSolicitarCAEAS(ByVal strPeriodo As String, ByVal strOrden As String) As Boolean

        Dim _periodo As Integer = strPeriodo
        Dim _orden As Integer = strOrden
        ' The result of fxSolicitarCAEA is returned unchanged, so success and error reporting are
        ' whatever that method does.
        Return fxSolicitarCAEA(_periodo, _orden)

    End Function

End Class
#End Region
#End If
