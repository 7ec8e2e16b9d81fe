Imports WSAFIPFEC
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Web.Services.Protocols
Imports System.Web
Imports System.Web.Configuration
Imports System.Xml
Imports MySql.Data.MySqlClient

Partial Public Class Factura

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''' Facturas de Exportación'''''''''''''''''
    'Confeccionar la operación con los parámetros correspondientes
    '* Opcionalmente informar: credenciales, tributos, ivas, opcionales,cmps_asoc ;

    ''' <summary>
    ''' Requests authorization of one export invoice with a number chosen by the caller. It returns
    ''' True only when the service answers with a CAE other than "NULL" and a result of "A". Every
    ''' other outcome returns False, and the reason is left in
    ''' iUltimoNumeroError/strUltimoMensajeError or in ixerrcode/strxerrmsg. Exceptions raised by
    ''' the web service call are not caught here and reach the caller.
    ''' </summary>
    Public Function xRegistrarConNumero1S(ByVal nPuntoVenta As Integer, _
                                          ByVal nTipoComprobante As Integer, _
                                          ByVal cIdentificador As String, _
                                          ByVal cNumero As String) As Boolean
        'Facturas de Exportación
        'La clase Factura debe estar configurada con todas las propiedades
        'necesarias para el protocolo SOAP conocidas
        ixerrcode = 0
        ' Response fields are cleared first, so a failed call does not leave the CAE, dates or
        ' result of an earlier call readable through this object.
        strxerrmsg = ""
        xRegistrarConNumero1S = True
        Dim ix As Integer
        strxRespuestaCAE = ""
        strxRespuestaFch_vence_cae = ""
        strxRespuestaFch_cbte = ""
        strxRespuestaMotivos_obs = ""
        strxRespuestaReproceso = ""
        strxRespuestaResultado = ""
        ixRespuestaId = 0
        ixRespuestaCbte_numero = 0
        ' The test and production branches build the same request with different proxy classes.
        ' Any change to the request must be made in both branches.
        If Modo = modoFiscal.Test Then
            If xTicketValido Then
                'primer bloque autorizacion
                Dim clsFexAuthReqT As New xAFIP1.ClsFEXAuthRequest

                Try
                    clsFexAuthReqT.Cuit = cuit               'cuit informante
                    clsFexAuthReqT.Token = xtoken            'TOKEN válido
                    clsFexAuthReqT.Sign = xsign              'SIGN válido
                Catch ex As Exception
                    ' If assigning the credentials throws, nothing is built or sent and the method
                    ' returns False with code 520.
                    iUltimoNumeroError = 520 'encabezado invalido
                    strUltimoMensajeError = ex.Message
                    xRegistrarConNumero1S = False
                End Try

                If xRegistrarConNumero1S Then
                    'segundo bloque datos del comprobante
                    Dim clsFexReqT As New xAFIP1.ClsFEXRequest
                    ' Bounds are count - 1, so a count of zero gives an empty array instead of
                    ' failing; Dim a(-1) is a zero-length array in VB.
                    Dim itemsT(xItemCantidad - 1) As xAFIP1.Item
                    Dim permisosT(xPermisoCantidad - 1) As xAFIP1.Permiso
                    Dim cmps_asocT(xCmps_asocCantidad - 1) As xAFIP1.Cmp_asoc


                    'setear comprobante (obligatorio)
                    If cIdentificador.Trim = "" Then
                        ' A blank identifier is sent as "0" so that Id is never empty.
                        clsFexReqT.Id = "0"
                    Else
                        clsFexReqT.Id = cIdentificador 'este es el identificador del comprobante
                    End If

                    ' Stored before the call so the requested number is still available when the
                    ' response carries no FEXResultAuth. cNumero is converted implicitly to Int64,
                    ' so text that is not numeric throws here, before anything is sent.
                    ixRespuestaCbte_numero = cNumero    'es el número asignado
                    clsFexReqT.Cbte_nro = cNumero

                    'setear encabezado
                    clsFexReqT.Cliente = xCliente                       'Nombre o descripción del cliente o importador
                    clsFexReqT.Cuit_pais_cliente = xCuit_pais_cliente   'CUIT del pais emisor
                    clsFexReqT.Domicilio_cliente = xDomicilio_cliente   'Direccion del cliente o importador
                    clsFexReqT.Dst_cmp = xDst_cmp                       'código de pais de destino del servicio exportado
                    clsFexReqT.Fecha_cbte = xFecha_cbte                 'Si no se informa se asumira la del día; xsiAuto)                   'Si no se informa se asumira la del día; xsiAuto)
                    clsFexReqT.Fecha_pago = xFecha_pago                 '
                    clsFexReqT.Forma_pago = xForma_pago                 'Forma de pago descriptiva sujeta a Texto "Transferencia bancaria en USD"
                    clsFexReqT.Id_impositivo = xId_impositivo           'Número CUIT/CUIL otorgado por los clientes exportadores  numero de CUIT/VAT o tax ID y un codigo DocTipo
                    clsFexReqT.Idioma_cbte = xIdioma_cbte               '"1" castellano,"2" ingles, "3" portugues
                    clsFexReqT.Imp_total = xImp_total                   'Importe total de la operación
                    clsFexReqT.Incoterms = xIncoTerms                   'Incoterms, palabra sujeta a Texto "CIF"
                    clsFexReqT.Incoterms_Ds = xIncoTerms_ds             'Incoterms, descripcion proporcionada por el exportador Texto "Cost Insurance and Freight"
                    clsFexReqT.Moneda_ctz = xMoneda_ctz                 'Cotización en pesos (Validada por el Asiste de validación de Factura)
                    clsFexReqT.Moneda_ctzSpecified = (xMoneda_ctz <> 0)
                    clsFexReqT.Moneda_Id = xMoneda_id                   'identificador de la moneda    identificador de 3 caracteres

                    clsFexReqT.CanMisMonExt = xCanMisMonExt              'Cadena "N" indica moneda original extranjera 
                    clsFexReqT.Obs = xObs                                'Observación especifica para el comprobante
                    clsFexReqT.Obs_comerciales = xObs_comerciales        'Observación comercial
                    clsFexReqT.Permiso_existente = xPermiso_existente    '"N" "S"
                    clsFexReqT.Punto_vta = nPuntoVenta                   'Punto de facturación
                    clsFexReqT.Cbte_Tipo = nTipoComprobante              'tipo de comprobante
                    clsFexReqT.Tipo_expo = xtipo_expo                    'tipo de exportacion : "1" - "2" - "3"

                    'cargar datos de item
                    For ix = 0 To xItemCantidad - 1
                        Dim itemT As New xAFIP1.Item
                        ' xIndiceItem is set before the xITEM properties are read. Keep that order
                        ' so each element gets the values for its own index. The permit and
                        ' associated-voucher loops below reuse the same index.
                        xIndiceItem = ix

                        itemT.Pro_codigo = xITEMPro_codigo             'Codigo del item alfanumerico, libre
                        itemT.Pro_ds = xITEMPro_ds                     'descripcion del producto
                        itemT.Pro_precio_uni = xITEMPro_precio_uni
                        itemT.Pro_total_item = xITEMPro_precio_item
                        itemT.Pro_umed = xITEMPro_umed                 'Unidad de medida
                        itemT.Pro_qty = xITEMPro_qty                   'Cantidad de items de este tipo
                        itemT.Pro_bonificacion = xITEMPro_bonificacion 'Bonificacion del item alfanumerico opcional

                        itemsT(ix) = itemT

                    Next
                    ' With a count of zero, an empty Items array is sent, not Nothing.
                    clsFexReqT.Items = itemsT

                    ' The permit array is filled even when xPermisoNoInformar = 1; in that case it
                    ' is discarded and Permisos goes out as Nothing.
                    For ix = 0 To xPermisoCantidad - 1
                        xIndiceItem = ix
                        Dim permisoT As New xAFIP1.Permiso
                        permisoT.Dst_merc = xPERMISO_dst_merc
                        permisoT.Id_permiso = xPERMISO_id_permiso
                        permisosT(ix) = permisoT
                    Next
                    'cargar permisoT de salida
                    If xPermisoNoInformar = 1 Then
                        clsFexReqT.Permisos = Nothing
                    Else
                        clsFexReqT.Permisos = permisosT
                    End If

                    'cargar datos cmp_asocT si cmp_asocT es obligatorio entonces es necesario un if para saber si la versión es correcta.

                    If xCmps_asocCantidad = 0 And xVersion = 1 Then
                        'no se cargan
                        clsFexReqT.Cmps_asoc = Nothing
                    Else


                        ' This branch also runs when the count is zero and xVersion is not 1. An
                        ' empty Cmps_asoc array is then sent instead of Nothing.
                        For ix = 0 To xCmps_asocCantidad - 1
                            xIndiceItem = ix
                            Dim cmp_asocT As New xAFIP1.Cmp_asoc

                            cmp_asocT.Cbte_nro = xCMPS_ASOC_cbte_nroS
                            cmp_asocT.Cbte_punto_vta = xCMPS_ASOC_cbte_punto_venta
                            cmp_asocT.Cbte_tipo = xCMPS_ASOC_cbte_tipo
                            cmp_asocT.Cbte_cuit = xCMPS_ASOC_cbte_cuit
                            cmps_asocT(ix) = cmp_asocT
                        Next
                        clsFexReqT.Cmps_asoc = cmps_asocT
                    End If

                    'agregar datos del Web Service en el bloque SERVICE
                    Dim ws As New xAFIP1.Service
                    ' The proxy is set only when ProxyUserName is not empty; otherwise the
                    ' client's default connection settings apply.
                    If ProxyUserName = "" Then
                    Else
                        CType(ws, HttpWebClientProtocol).Proxy = proxydatos()
                    End If

                    'serializar los datos para generar un archivo XML si está configurada la propiedad
                    If ArchivoXMLEnviado <> "" Then
                        ' A failure while saving the request XML does not stop the authorization.
                        ' Only its message is kept in strArchivoXMLError.
                        Try
                            Dim ser As _
                            New System.Xml.Serialization.XmlSerializer(GetType(xAFIP1.ClsFEXRequest))
                            ' The request is written before the call, so it is on disk even if
                            ' FEXAuthorize throws. StreamWriter(path) overwrites an existing file.
                            Dim writer As TextWriter = New StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(writer, clsFexReqT)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    'llamada al WS
                    Dim fexT As xAFIP1.FEXResponseAuthorize

                    ' In this branch neither Url nor Timeout is set, so the endpoint and timeout
                    ' built into the test proxy class are used.
                    fexT = ws.FEXAuthorize(clsFexAuthReqT, clsFexReqT)

                    'controlar error
                    If fexT Is Nothing Then
                        xRegistrarConNumero1S = False
                        ' Code 100 means the call returned but gave no response object.
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        ' Error and event data are captured whenever a response arrives, including
                        ' rejections, so the caller can read why.
                        ixerrcode = fexT.FEXErr.ErrCode
                        strxerrmsg = fexT.FEXErr.ErrMsg
                        ixEventCode = fexT.FEXEvents.EventCode
                        strxEventMsg = fexT.FEXEvents.EventMsg
                        If fexT.FEXResultAuth Is Nothing Then
                            xRegistrarConNumero1S = False

                        End If
                        'está informado el objeto FEXResultAuth,
                        'pero si está con los datos mínimos implica un error
                        If xRegistrarConNumero1S Then
                            ' "NULL" is compared as literal text; a CAE with that value counts as
                            ' not authorized. A result other than "A" also returns False, even
                            ' though the fields below are still filled.
                            If fexT.FEXResultAuth.Cae = "NULL" _
                            Or fexT.FEXResultAuth.Resultado <> "A" Then
                                xRegistrarConNumero1S = False
                            End If
                        End If
                        'Si no está autorizado en factura electrónica
                        If fexT.FEXResultAuth Is Nothing Then
                            'Parece no haber un objeto informado si no está autorizado
                        Else
                            ' Response fields are copied even on rejection, so Motivos_obs and
                            ' Reproceso stay available to the caller.
                            strxRespuestaCAE = fexT.FEXResultAuth.Cae       'Código de Autorización Electrónico
                            strxRespuestaFch_cbte = fexT.FEXResultAuth.Fch_cbte       'fecha del comprobante
                            ' strxRespuestaCuit is declared Int64, so the string produced here is
                            ' converted back to a number.
                            strxRespuestaCuit = fexT.FEXResultAuth.Cuit.ToString       'CUIT Retornado en la respuesta
                            strxRespuestaMotivos_obs = fexT.FEXResultAuth.Motivos_Obs  'Motivos de la falla o rechazo del comprobante
                            strxRespuestaReproceso = fexT.FEXResultAuth.Reproceso  'SI o NO, de ser posible el reproceso
                            strxRespuestaResultado = fexT.FEXResultAuth.Resultado  'A, R, P; Aprobado, Rechazado, fecha del CAE
                            strxRespuestaFch_vence_cae = fexT.FEXResultAuth.Fch_venc_Cae 'Fecha de vencimiento del Cae
                            ' Overwrites the number stored before the call with the one the
                            ' service returned.
                            ixRespuestaCbte_numero = fexT.FEXResultAuth.Cbte_nro           'Número de comprobante
                            ixRespuestaTipo_cbte = fexT.FEXResultAuth.Cbte_tipo          'Tipo de comprobante
                            ixRespuestaPunto_vta = fexT.FEXResultAuth.Punto_vta          'Punto de venta
                            ixRespuestaId = fexT.FEXResultAuth.Id                            'Identificador Único del comprobante ( este Identificador del comprobante lo genera cada Administrador)
                        End If
                        'serializar los datos para generar un archivo XML si está configurada la propiedad
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim ser As _
                                New System.Xml.Serialization.XmlSerializer(GetType(xAFIP1.FEXResponseAuthorize))
                                Dim writer As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(writer, fexT)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                    End If

                End If
            Else
                ' Without a valid ticket the service is not contacted. Only the message is set
                ' here; iUltimoNumeroError is not assigned.
                xRegistrarConNumero1S = False
                strUltimoMensajeError = "ticket invalido"
            End If
        Else
            If xTicketValido Then
                'primer bloque autorizacion
                Dim clsFexAuthReq1 As New WSAFIPFE.xAFIP1.ClsFEXAuthRequest

                Try
                    clsFexAuthReq1.Cuit = cuit               'cuit informante
                    clsFexAuthReq1.Token = xtoken            'TOKEN válido
                    clsFexAuthReq1.Sign = xsign              'SIGN válido
                Catch ex As Exception
                    ' Same rule as the test branch: if the credentials cannot be assigned, the
                    ' request is not sent.
                    iUltimoNumeroError = 520 'encabezado invalido
                    strUltimoMensajeError = ex.Message
                    xRegistrarConNumero1S = False
                End Try

                If xRegistrarConNumero1S Then
                    'segundo bloque datos del comprobante
                    Dim clsFexReq1 As New WSAFIPFE.xAFIP1.ClsFEXRequest
                    Dim items1(xItemCantidad - 1) As WSAFIPFE.xAFIP1.Item
                    Dim permisos1(xPermisoCantidad - 1) As WSAFIPFE.xAFIP1.Permiso
                    Dim cmps_asoc1(xCmps_asocCantidad - 1) As WSAFIPFE.xAFIP1.Cmp_asoc


                    'setear comprobante (obligatorio)
                    If cIdentificador.Trim = "" Then
                        clsFexReq1.Id = "0"
                    Else
                        clsFexReq1.Id = cIdentificador 'este es el identificador del comprobante
                    End If

                    ' As in the test branch, the number is stored before the call and non-numeric
                    ' text throws at this point.
                    ixRespuestaCbte_numero = cNumero    'es el número asignado
                    clsFexReq1.Cbte_nro = cNumero

                    'setear encabezado
                    clsFexReq1.Cliente = xCliente                       'Nombre o descripción del cliente o importador
                    clsFexReq1.Cuit_pais_cliente = xCuit_pais_cliente   'CUIT del pais emisor
                    clsFexReq1.Domicilio_cliente = xDomicilio_cliente   'Direccion del cliente o importador
                    clsFexReq1.Dst_cmp = xDst_cmp                       'código de pais de destino del servicio exportado
                    clsFexReq1.Fecha_cbte = xFecha_cbte                 'Si no se informa se asumira la del día; xsiAuto)                   'Si no se informa se asumira la del día; xsiAuto)
                    clsFexReq1.Fecha_pago = xFecha_pago                 '
                    clsFexReq1.Forma_pago = xForma_pago                 'Forma de pago descriptiva sujeta a Texto "Transferencia bancaria en USD"
                    clsFexReq1.Id_impositivo = xId_impositivo           'Número CUIT/CUIL otorgado por los clientes exportadores  numero de CUIT/VAT o tax ID y un codigo DocTipo
                    clsFexReq1.Idioma_cbte = xIdioma_cbte               '"1" castellano,"2" ingles, "3" portugues
                    clsFexReq1.Imp_total = xImp_total                   'Importe total de la operación
                    clsFexReq1.Incoterms = xIncoTerms                   'Incoterms, palabra sujeta a Texto "CIF"
                    clsFexReq1.Incoterms_Ds = xIncoTerms_ds             'Incoterms, descripcion proporcionada por el exportador Texto "Cost Insurance and Freight"
                    clsFexReq1.Moneda_ctz = xMoneda_ctz                 'Cotización en pesos (Validada por el Asiste de validación de Factura)
                    ' A rate of zero marks Moneda_ctz as not specified, so XmlSerializer leaves
                    ' the element out of the request instead of sending 0.
                    If xMoneda_ctz = 0 Then
                        clsFexReq1.Moneda_ctzSpecified = False
                    Else
                        clsFexReq1.Moneda_ctzSpecified = True

                    End If
                    clsFexReq1.Moneda_Id = xMoneda_id                   'identificador de la moneda    identificador de 3 caracteres

                    clsFexReq1.CanMisMonExt = xCanMisMonExt              'Cadena "N" indica moneda original extranjera 
                    clsFexReq1.Obs = xObs                                'Observación especifica para el comprobante
                    clsFexReq1.Obs_comerciales = xObs_comerciales        'Observación comercial
                    clsFexReq1.Permiso_existente = xPermiso_existente    '"N" "S"
                    clsFexReq1.Punto_vta = nPuntoVenta                   'Punto de facturación
                    clsFexReq1.Cbte_Tipo = nTipoComprobante              'tipo de comprobante
                    clsFexReq1.Tipo_expo = xtipo_expo                    'tipo de exportacion : "1" - "2" - "3"

                    'cargar datos de item
                    For ix = 0 To xItemCantidad - 1
                        Dim item As New WSAFIPFE.xAFIP1.Item
                        xIndiceItem = ix

                        item.Pro_codigo = xITEMPro_codigo             'Codigo del item alfanumerico, libre
                        item.Pro_ds = xITEMPro_ds                     'descripcion del producto
                        item.Pro_precio_uni = xITEMPro_precio_uni
                        item.Pro_total_item = xITEMPro_precio_item
                        item.Pro_umed = xITEMPro_umed                 'Unidad de medida
                        item.Pro_qty = xITEMPro_qty                   'Cantidad de items de este tipo
                        item.Pro_bonificacion = xITEMPro_bonificacion 'Bonificacion del item alfanumerico opcional

                        ' A zero item count leaves items1 as an empty array; it is still assigned
                        ' to Items.
                        items1(ix) = item

                    Next
                    clsFexReq1.Items = items1

                    For ix = 0 To xPermisoCantidad - 1
                        xIndiceItem = ix
                        Dim permiso As New WSAFIPFE.xAFIP1.Permiso
                        permiso.Dst_merc = xPERMISO_dst_merc
                        permiso.Id_permiso = xPERMISO_id_permiso
                        permisos1(ix) = permiso
                    Next
                    'cargar permiso de salida
                    If xPermisoNoInformar = 1 Then
                        clsFexReq1.Permisos = Nothing
                    Else
                        clsFexReq1.Permisos = permisos1
                    End If

                    'cargar datos cmp_asoc si cmp_asoc es obligatorio entonces es necesario un if para saber si la versión es correcta.

                    If xCmps_asocCantidad = 0 And xVersion = 1 Then
                        'no se cargan
                        clsFexReq1.Cmps_asoc = Nothing
                    Else


                        ' Reached when there are associated vouchers or when xVersion is not 1; a
                        ' count of zero then sends an empty array.
                        For ix = 0 To xCmps_asocCantidad - 1
                            xIndiceItem = ix
                            Dim cmp_asoc As New WSAFIPFE.xAFIP1.Cmp_asoc

                            cmp_asoc.Cbte_nro = xCMPS_ASOC_cbte_nroS
                            cmp_asoc.Cbte_punto_vta = xCMPS_ASOC_cbte_punto_venta
                            cmp_asoc.Cbte_tipo = xCMPS_ASOC_cbte_tipo
                            cmp_asoc.Cbte_cuit = xCMPS_ASOC_cbte_cuit
                            cmps_asoc1(ix) = cmp_asoc
                        Next
                        clsFexReq1.Cmps_asoc = cmps_asoc1
                    End If

                    'agregar datos del Web Service en el bloque SERVICE
                    Dim ws As New WSAFIPFE.xAFIP1.Service
                    If ProxyUserName = "" Then
                    Else
                        CType(ws, HttpWebClientProtocol).Proxy = proxydatos()
                    End If
                    ' Only the production branch points the client at xDireccionServicioURL1. The
                    ' test branch keeps the proxy class's built-in address.
                    ws.Url = xDireccionServicioURL1
                    ' For a numeric TimeOut, Nothing equals 0, so zero leaves the client's default
                    ' timeout in place (100 000 ms for HttpWebClientProtocol). Any other value is
                    ' in milliseconds.
                    If TimeOut <> Nothing Then
                        ws.Timeout = TimeOut
                    End If
                    'serializar los datos para generar un archivo XML si está configurada la propiedad
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser As _
                            New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.xAFIP1.ClsFEXRequest))
                            ' Written before the call, so the request survives a failed call; an
                            ' existing file is overwritten.
                            Dim writer As TextWriter = New StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(writer, clsFexReq1)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    'llamada al WS
                    Dim fex1 As WSAFIPFE.xAFIP1.FEXResponseAuthorize

                    ' SOAP or network exceptions from this call propagate to the caller. No code
                    ' or message is stored for them.
                    fex1 = ws.FEXAuthorize(clsFexAuthReq1, clsFexReq1)

                    'controlar error
                    If fex1 Is Nothing Then
                        xRegistrarConNumero1S = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        ' Read on every response so that rejections still expose the service's
                        ' error and event codes.
                        ixerrcode = fex1.FEXErr.ErrCode
                        strxerrmsg = fex1.FEXErr.ErrMsg
                        ixEventCode = fex1.FEXEvents.EventCode
                        strxEventMsg = fex1.FEXEvents.EventMsg
                        If fex1.FEXResultAuth Is Nothing Then
                            xRegistrarConNumero1S = False

                        End If
                        'está informado el objeto FEXResultAuth,
                        'pero si está con los datos mínimos implica un error
                        If xRegistrarConNumero1S Then
                            ' Same approval rule as the test branch: the CAE must not be the text
                            ' "NULL" and the result must be "A".
                            If fex1.FEXResultAuth.Cae = "NULL" _
                            Or fex1.FEXResultAuth.Resultado <> "A" Then
                                xRegistrarConNumero1S = False
                            End If
                        End If
                        'Si no está autorizado en factura electrónica
                        If fex1.FEXResultAuth Is Nothing Then
                            'Parece no haber un objeto informado si no está autorizado
                        Else
                            ' Copied even when the result is not "A", so the rejection reasons are
                            ' still available.
                            strxRespuestaCAE = fex1.FEXResultAuth.Cae       'Código de Autorización Electrónico
                            strxRespuestaFch_cbte = fex1.FEXResultAuth.Fch_cbte       'fecha del comprobante
                            strxRespuestaCuit = fex1.FEXResultAuth.Cuit.ToString       'CUIT Retornado en la respuesta
                            strxRespuestaMotivos_obs = fex1.FEXResultAuth.Motivos_Obs  'Motivos de la falla o rechazo del comprobante
                            strxRespuestaReproceso = fex1.FEXResultAuth.Reproceso  'SI o NO, de ser posible el reproceso
                            strxRespuestaResultado = fex1.FEXResultAuth.Resultado  'A, R, P; Aprobado, Rechazado, fecha del CAE
                            strxRespuestaFch_vence_cae = fex1.FEXResultAuth.Fch_venc_Cae 'Fecha de vencimiento del Cae
                            ixRespuestaCbte_numero = fex1.FEXResultAuth.Cbte_nro           'Número de comprobante
                            ixRespuestaTipo_cbte = fex1.FEXResultAuth.Cbte_tipo          'Tipo de comprobante
                            ixRespuestaPunto_vta = fex1.FEXResultAuth.Punto_vta          'Punto de venta
                            ixRespuestaId = fex1.FEXResultAuth.Id                            'Identificador Único del comprobante ( este Identificador del comprobante lo genera cada Administrador)
                        End If
                        'serializar los datos para generar un archivo XML si está configurada la propiedad
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim ser As _
                                New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.xAFIP1.FEXResponseAuthorize))
                                Dim writer As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(writer, fex1)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                    End If

                End If
            Else
                ' No request is built or sent when the ticket is not valid.
                xRegistrarConNumero1S = False
                strUltimoMensajeError = "ticket invalido"
            End If
        End If
    End Function


End Class
