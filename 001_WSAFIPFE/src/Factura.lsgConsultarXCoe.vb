' Queries grain liquidations that have already been authorized on the AFIP web service, either by
' emission code (lsgConsultarXCoe) or by emission point and order number (cgConsultarXNroOrden),
' and copies the reply into fields of the Factura instance. Both methods first reset the shared
' error number and message. They then choose the test or production proxy types and URL from Modo,
' build the credential from cuit, lpgtoken and lpgSign, and apply a proxy when ProxyUserName is
' set before calling the service. Errors in the reply go to lpgCargarErrores or
' lpgCargarErroresReal depending on the mode, the PDF bytes go to the file named by lpgPDF, and
' the whole reply is serialized to ArchivoXMLRecibido when that path is set. Each method returns
' True only when a reply object came back and no exception was caught, and callers read the
' details from the instance fields afterwards.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Web
Imports System.Web.Services.Protocols
Imports System.Net
Imports QRCoder

Partial Public Class Factura

#Region "Métodos para liquidaciones granos"

    ' 30-08-2017 ---------------------------------------------------------------------
    ' Liquidaciones 2do tipo

    ''' <summary>
    ''' Consulta una liquidación con cae emitido
    ''' </summary>
    ''' <param name="strCOE"> Código único de emisión de la LPG a consultar.</param>
    ''' <returns>boolean</returns>
    Friend Function lsgConsultarXCoe(strCOE As String) As Boolean
        ' The last error is cleared first, so after the call a zero iUltimoNumeroError means no
        ' exception was caught. 55 marks a failure while building the credential, and 66 marks a
        ' failure during the request or while reading the reply.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' blnTodoOK is the return value. It becomes False on any caught exception or on a Nothing
        ' reply. In production mode with lsgLicenciaValida not True, no branch below runs, so it
        ' stays True although no request is made.
        Dim blnTodoOK As Boolean = True
        ' Controlo de los elementos para carga de i.tem detallle
        lpgListaItemCantidad = 0
        ' These counters are set to zero before the reply is processed, so values from an earlier
        ' query are not carried into this one.
        lpgErrorItemCantidad = 0
        ' Creo las clases para guardar la respuesta
        lpgxRespuesta = Nothing
        xlpgLiquidacion = Nothing
        ' These liquidation fields are set to 0 before any request, so they read 0 whatever this
        ' query returns. The reply mapping below writes to the lpg-prefixed fields, not to these.
        xlpgLiquidacion.campaniaPPal = 0
        xlpgLiquidacion.codGrano = 0
        xlpgLiquidacion.codLocalidadProcedencia = 0
        xlpgLiquidacion.codPuerto = 0
        xlpgLiquidacion.cuitComprador = 0
        xlpgLiquidacion.cuitCorredor = 0
        xlpgLiquidacion.cuitVendedor = 0
        xlpgLiquidacion.nroActComprador = 0
        xlpgLiquidacion.nroIngBrutoComprador = 0
        xlpgLiquidacion.nroIngBrutoCorredor = 0
        xlpgLiquidacion.nroIngBrutoVendedor = 0
        xlpgLiquidacion.nroOrden = 0
        xlpgLiquidacion.ptoEmision = 0
        xlpgLiquidacion.pesonetoSinCertificado = 0

        ' Neither stored consultation reply is assigned anywhere in this method except to Nothing,
        ' so both read Nothing after it returns.
        lsgRespuestaConsulta = Nothing
        lsgRespuestaConsultaReal = Nothing
        Dim I As Integer = 0
        ' Modo chooses the proxy family. Test uses the lpgAFIPTest types and
        ' lpgDireccionServicioTestURL, and any other mode uses the lpgAFIP types and
        ' lpgDireccionServicioURL. Apart from that, the two branches run the same steps, so a
        ' change in one normally has to be repeated in the other.
        If Modo = modoFiscal.Test Then
            Dim authRequest As New WSAFIPFE.lpgAFIPTest.LpgAuthType

            ' Asigna el acceso al webservice
            Try
                ' CType to Long throws when cuit cannot be converted to a number, for example when
                ' it is empty or contains letters. The Catch records that as error 55, and the
                ' request below is skipped because blnTodoOK is then False.
                authRequest.cuit = CType(cuit, Long)
                authRequest.token = lpgtoken
                authRequest.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try
            If blnTodoOK Then
                Dim responseObject As WSAFIPFE.lpgAFIPTest.LsgConsultaReturnType = Nothing
                Try
                    Dim responseService As New WSAFIPFE.lpgAFIPTest.LpgService
                    ' A new client is created on every call, so the URL and proxy always come from
                    ' the current instance settings.
                    responseService.Url = Me.lpgDireccionServicioTestURL

                    ' The proxy is replaced only when a proxy user name is configured. With an
                    ' empty ProxyUserName, the client keeps its default proxy setting.
                    If ProxyUserName = "" Then
                    Else
                        ' Asigna la información de un proxy
                        responseService.Proxy = CType(Me.proxydatos(),  _
                              System.Net.IWebProxy)
                    End If
                    ' inunroorden stays at the Long default of 0 when strCOE is empty, so an empty
                    ' code still sends a request with COE 0. A non-numeric code throws here,
                    ' inside the Try, and ends as error 66.
                    Dim inunroorden As Long
                    If strCOE <> "" Then
                        inunroorden = CType(strCOE, Long)
                    End If
                    Dim binPDF As WSAFIPFE.lpgAFIPTest.LpgSiNoType
                    binPDF = Nothing
                    Dim bOnlyResumen As Boolean
                    ' A non-empty lpgPDF does two things: it asks the service for the PDF with S
                    ' and passes True as the last argument. An empty path sends N and False, so no
                    ' PDF is requested and none is written.
                    If lpgPDF = "" Then
                        binPDF = WSAFIPFE.lpgAFIPTest.LpgSiNoType.N
                        bOnlyResumen = True
                    Else
                        binPDF = WSAFIPFE.lpgAFIPTest.LpgSiNoType.S
                        bOnlyResumen = False
                    End If
                    ' Only the credential, the COE and the two PDF-related flags reach the
                    ' service. The answer is a single object whose errores, erroresFormato and
                    ' liquidaciones members are read below.
                    responseObject = responseService.lsgConsultarXCoe(authRequest, inunroorden, binPDF, Not bOnlyResumen)

                    ' Limpio la variable de respuesta
                    lsgRespuestaConsulta = Nothing
                    ' A Nothing reply returns False but leaves iUltimoNumeroError at 0 and the
                    ' message empty. Callers therefore have to check the return value, not only
                    ' the error number.
                    If responseObject Is Nothing Then
                        blnTodoOK = False
                    Else


                        ' Aqui grabo el PDF en el archivo que corresponda
                        If lpgPDF = "" Or responseObject.pdf Is Nothing Then
                        Else
                            ' WriteAllBytes creates or overwrites the file at lpgPDF. An I/O
                            ' failure here jumps to the Catch as error 66, so none of the reply
                            ' data below is copied.
                            System.IO.File.WriteAllBytes(lpgPDF, responseObject.pdf)
                        End If

                        blnTodoOK = True

                        ' Cargando los errores
                        ' 08-03-2017 ---------------------------------------------------------------
                        ' Parche rápido luego de cambio de 
                        ' servidores de la AFIP (Errores de formato)
                        If responseObject.errores Is Nothing Then
                        Else
                            ' Errors reported inside the reply never set blnTodoOK to False, so a
                            ' reply that carries only errors still makes the method return True.
                            ' The loader is called once for each error array that is not Nothing,
                            ' with TipoError.Errores or TipoError.ErroresFormato as the second
                            ' argument.
                            lpgCargarErrores(responseObject.errores, TipoError.Errores)
                        End If
                        If responseObject.erroresFormato Is Nothing Then
                        Else
                            lpgCargarErrores(responseObject.erroresFormato, TipoError.ErroresFormato)
                        End If
                        ' 07-03-2017 ---------------------------------------------------------------

                        ' Cabecera para confirmar
                        If responseObject.liquidaciones Is Nothing Then
                        Else
                            ' Only the first element of liquidaciones is read. An array that
                            ' exists but is empty throws on index 0, and the Catch turns that into
                            ' error 66 with a False result.
                            lpgxRespuesta.nroOrden = responseObject.liquidaciones(0).autorizacion.nroOrden
                            lpgxRespuesta.ptoemision = responseObject.liquidaciones(0).autorizacion.ptoEmision.ToString()
                            ' Optional values are copied only when their Specified flag is set,
                            ' which the XML-serialized proxy does when the element was present in
                            ' the reply. When the flag is not set, the matching lpgxRespuesta
                            ' field is left untouched.
                            If responseObject.liquidaciones(0).autorizacion.coeSpecified Then
                                lpgxRespuesta.coe = responseObject.liquidaciones(0).autorizacion.coe
                            End If
                            If responseObject.liquidaciones(0).autorizacion.coeAjustadoSpecified Then
                                lpgxRespuesta.coeAjustado = responseObject.liquidaciones(0).autorizacion.coeAjustado
                            End If
                            If responseObject.liquidaciones(0).autorizacion.fechaLiquidacionSpecified Then
                                lpgxRespuesta.fechaLiquidacion = responseObject.liquidaciones(0).autorizacion.fechaLiquidacion
                            End If
                            If responseObject.liquidaciones(0).autorizacion.importeIvaSpecified Then
                                lpgxRespuesta.importeiva = responseObject.liquidaciones(0).autorizacion.importeIva
                            End If
                            If responseObject.liquidaciones(0).autorizacion.operacionConIvaSpecified Then
                                lpgxRespuesta.operacionConIva = responseObject.liquidaciones(0).autorizacion.operacionConIva
                            End If
                            If responseObject.liquidaciones(0).autorizacion.precioOperacionSpecified Then
                                lpgxRespuesta.precioOperacion = responseObject.liquidaciones(0).autorizacion.precioOperacion
                            End If
                            If responseObject.liquidaciones(0).autorizacion.subtotalSpecified Then
                                lpgxRespuesta.subtotal = responseObject.liquidaciones(0).autorizacion.subtotal
                            End If
                        End If

                        ' OrElse stops liquidaciones(0) from being evaluated when the array is
                        ' Nothing. The same guard shape protects the ajuste block further down.
                        If responseObject.liquidaciones Is Nothing OrElse responseObject.liquidaciones(0).liquidacion Is Nothing Then
                        Else
                            ' Numeric reply values are stored as text through ToString, so a value
                            ' of 123 becomes the string "123". Required values are copied
                            ' unconditionally, while the broker values below depend on their
                            ' Specified flags.
                            Me.lpgcuitComprador = responseObject.liquidaciones(0).liquidacion.cuitComprador.ToString()
                            ' The broker CUIT and gross income number are only overwritten when
                            ' the service marks them as present. They were zeroed with
                            ' xlpgLiquidacion at the start, so without a broker they read 0.
                            If responseObject.liquidaciones(0).liquidacion.cuitCorredorSpecified Then
                                Me.lpgcuitCorredor = responseObject.liquidaciones(0).liquidacion.cuitCorredor.ToString()
                            End If
                            Me.lpgcuitVendedor = responseObject.liquidaciones(0).liquidacion.cuitVendedor.ToString()
                            ' datosAdicionales is copied as returned. The operation price date
                            ' that follows is formatted as eight digits with no separators: four
                            ' for the year, then two each for month and day.
                            Me.lpgdatosadicionales = responseObject.liquidaciones(0).liquidacion.datosAdicionales

                            ' 16-10-2017 ---------------------------------------------------------------------
                            ' Liquidacion primaria granos con fecha precio operacion
                            Me.lpgfechaPrecioOperacion = responseObject.liquidaciones(0).liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                            ' 16-10-2017 ---------------------------------------------------------------------

                            ' 16-10-2017 ---------------------------------------------------------------------
                            ' Liquidacion primaria granos con liquida corredor
                            Me.lpgliquidaCorredor = responseObject.liquidaciones(0).liquidacion.liquidaCorredor.ToString()
                            ' 16-10-2017 ---------------------------------------------------------------------

                            Me.lpgnroIngBrutoComprador = responseObject.liquidaciones(0).liquidacion.nroIngBrutoComprador.ToString()
                            ' As with the broker CUIT, the broker's gross income number is written
                            ' only when the reply flags it as present, so otherwise
                            ' lpgnroIngBrutoCorredor keeps its earlier value.
                            If responseObject.liquidaciones(0).liquidacion.nroIngBrutoCorredorSpecified Then
                                Me.lpgnroIngBrutoCorredor = responseObject.liquidaciones(0).liquidacion.nroIngBrutoCorredor.ToString()
                            End If
                            Me.lpgnroIngBrutoVendedor = responseObject.liquidaciones(0).liquidacion.nroIngBrutoVendedor.ToString()
                            Me.lpgnroOrden = responseObject.liquidaciones(0).liquidacion.nroOrden.ToString()
                            ' Both prices are converted to Double. Note that the operation price
                            ' per tonne is stored in lpgprecioFleteTn and the reference price per
                            ' tonne in lpgprecioRefTn. The net weight in tonnes and the campaign
                            ' follow, the campaign stored as text.
                            Me.lpgprecioFleteTn = Convert.ToDouble(responseObject.liquidaciones(0).liquidacion.precioOperacionTn)
                            Me.lpgprecioRefTn = Convert.ToDouble(responseObject.liquidaciones(0).liquidacion.precioReferenciaTn)
                            ' 30-08-2017 ---------------------------------------------------------------------
                            ' Liquidaciones 2do tipo
                            Me.lpgpesonetosincertificado = responseObject.liquidaciones(0).liquidacion.pesoNetoEnTn
                            ' 30-08-2017 ---------------------------------------------------------------------
                            Me.lpgcampaniaPPal = responseObject.liquidaciones(0).liquidacion.campania.ToString()

                        End If

                        ' Acciones valor 1
                        ' 08-01-2017
                        ' Si tiene ajuste
                        If responseObject.liquidaciones Is Nothing OrElse responseObject.liquidaciones(0).ajuste Is Nothing Then
                        Else
                            ' When the first liquidation has an ajuste part, lpgImputacion becomes
                            ' 1, lpgconceptoImporteIva0 becomes 0, and the two other concept
                            ' fields become empty strings before the adjustment type is copied.
                            ' Without ajuste, all these fields keep their previous values.
                            Me.lpgImputacion = 1
                            Me.lpgconceptoImporteIva0 = 0
                            Me.lpgconceptoImporteIva105 = ""
                            Me.lpgconceptoImporteIva21 = ""
                            ' 06-09-2017 ---------------------------------------------------------------------
                            ' Liquidacion primaria granos con ajuste primaria campaña
                            Me.lpgTipoAjuste = responseObject.liquidaciones(0).ajuste.tipoAjuste
                            ' ------
                        End If



                    End If


                Catch ex As Exception
                    ' Any exception from the COE conversion, the call, the PDF write or the reply
                    ' mapping lands here. Fields assigned before the exception keep their new
                    ' values, so the instance can be partly updated even though False is returned.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnTodoOK = False
                End Try

                ' 04-09-2017 xml tambien Consulta
                If Not (ArchivoXMLRecibido = "") Then
                    ' The reply is written to ArchivoXMLRecibido after the Try above has finished,
                    ' whether or not the query worked. StreamWriter creates or overwrites that
                    ' file. A failure here is stored only in strArchivoXMLError and does not
                    ' change the return value or the error number.
                    Try
                        ' Creamos un XmlSerializer para la respuesta
                        Dim serializador As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIPTest.LsgConsultaReturnType))
                        ' Creamos un fichero para escribir
                        Dim escritor As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        ' Serializamos el objeto y lo escribimos en el fichero
                        serializador.Serialize(escritor, responseObject)
                        escritor.Close()
                    Catch exm As Exception
                        ' strArchivoXMLError is only set on failure and is not cleared at the
                        ' start of this method, so a message from an earlier call can still be
                        ' there.
                        strArchivoXMLError = exm.Message
                    End Try
                End If
            End If
        Else
            ' Production queries run only when lsgLicenciaValida is True. Otherwise nothing is
            ' sent, no error is recorded, and the method falls through to return the initial True.
            If lsgLicenciaValida = True Then
                Dim authRequest As New WSAFIPFE.lpgAFIP.LpgAuthType
                ' Asigna el acceso al webservice
                Try
                    ' This is the same credential build as in Test mode but with the production
                    ' LpgAuthType. A cuit that cannot become a Long gives error 55 and skips the
                    ' request.
                    authRequest.cuit = CType(cuit, Long)
                    authRequest.token = lpgtoken
                    authRequest.sign = lpgSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnTodoOK = False
                End Try
                If blnTodoOK Then
                    Dim responseObject As WSAFIPFE.lpgAFIP.LsgConsultaReturnType = Nothing
                    Try
                        Dim responseService As New WSAFIPFE.lpgAFIP.LpgService
                        ' The production client uses lpgDireccionServicioURL, and its proxy is
                        ' handled exactly as in the Test branch.
                        responseService.Url = Me.lpgDireccionServicioURL

                        If ProxyUserName = "" Then
                        Else
                            ' Asigna la información de un proxy
                            responseService.Proxy = CType(Me.proxydatos(),  _
                                  System.Net.IWebProxy)
                        End If
                        ' As in Test mode, an empty strCOE sends 0 and a non-numeric one throws
                        ' into the Catch as error 66.
                        Dim inunroorden As Long
                        If strCOE <> "" Then
                            inunroorden = CType(strCOE, Long)
                        End If
                        Dim binPDF As WSAFIPFE.lpgAFIP.LpgSiNoType
                        binPDF = Nothing
                        Dim bOnlyResumen As Boolean
                        ' The PDF flag and the last call argument follow lpgPDF in the same way as
                        ' in the Test branch.
                        If lpgPDF = "" Then
                            binPDF = WSAFIPFE.lpgAFIP.LpgSiNoType.N
                            bOnlyResumen = True
                        Else
                            binPDF = WSAFIPFE.lpgAFIP.LpgSiNoType.S
                            bOnlyResumen = False
                        End If
                        responseObject = responseService.lsgConsultarXCoe(authRequest, inunroorden, binPDF, Not bOnlyResumen)
                        ' Limpio la variable de modo real
                        lsgRespuestaConsultaReal = Nothing
                        ' A Nothing reply gives False with no error number. A non-Nothing reply
                        ' starts as True, even if it carries service errors.
                        If responseObject Is Nothing Then
                            blnTodoOK = False
                        Else
                            blnTodoOK = True

                            ' Aqui grabo el PDF en el archivo que corresponda
                            If lpgPDF = "" Or responseObject.pdf Is Nothing Then
                            Else
                                ' The PDF is saved before the errors and data are read, so a write
                                ' failure leaves all of the reply unread and returns False with
                                ' error 66.
                                System.IO.File.WriteAllBytes(lpgPDF, responseObject.pdf)
                            End If

                            ' Cargando los errores
                            ' 08-03-2017 ---------------------------------------------------------------
                            ' Parche rápido luego de cambio de 
                            ' servidores de la AFIP (Errores de formato)
                            If responseObject.errores Is Nothing Then
                            Else
                                ' Production replies go to lpgCargarErroresReal instead of
                                ' lpgCargarErrores, so the two modes fill their error data through
                                ' different loaders.
                                lpgCargarErroresReal(responseObject.errores, TipoError.Errores)
                            End If
                            If responseObject.erroresFormato Is Nothing Then
                            Else
                                lpgCargarErroresReal(responseObject.erroresFormato, TipoError.ErroresFormato)
                            End If
                            ' 07-03-2017 ---------------------------------------------------------------

                            ' Cabecera para confirmar
                            If responseObject.liquidaciones Is Nothing Then
                            Else
                                ' Only liquidaciones(0) is read. Optional header values are copied
                                ' only when their Specified flag is set, and an empty array throws
                                ' into the Catch as error 66.
                                lpgxRespuesta.nroOrden = responseObject.liquidaciones(0).autorizacion.nroOrden
                                lpgxRespuesta.ptoemision = responseObject.liquidaciones(0).autorizacion.ptoEmision.ToString()
                                If responseObject.liquidaciones(0).autorizacion.coeSpecified Then
                                    lpgxRespuesta.coe = responseObject.liquidaciones(0).autorizacion.coe
                                End If
                                If responseObject.liquidaciones(0).autorizacion.coeAjustadoSpecified Then
                                    lpgxRespuesta.coeAjustado = responseObject.liquidaciones(0).autorizacion.coeAjustado
                                End If
                                If responseObject.liquidaciones(0).autorizacion.fechaLiquidacionSpecified Then
                                    lpgxRespuesta.fechaLiquidacion = responseObject.liquidaciones(0).autorizacion.fechaLiquidacion
                                End If
                                If responseObject.liquidaciones(0).autorizacion.importeIvaSpecified Then
                                    lpgxRespuesta.importeiva = responseObject.liquidaciones(0).autorizacion.importeIva
                                End If
                                If responseObject.liquidaciones(0).autorizacion.operacionConIvaSpecified Then
                                    lpgxRespuesta.operacionConIva = responseObject.liquidaciones(0).autorizacion.operacionConIva
                                End If
                                If responseObject.liquidaciones(0).autorizacion.precioOperacionSpecified Then
                                    lpgxRespuesta.precioOperacion = responseObject.liquidaciones(0).autorizacion.precioOperacion
                                End If
                                If responseObject.liquidaciones(0).autorizacion.subtotalSpecified Then
                                    lpgxRespuesta.subtotal = responseObject.liquidaciones(0).autorizacion.subtotal
                                End If
                            End If

                            ' The mapping below matches the Test branch field for field, including
                            ' storing the operation price per tonne in lpgprecioFleteTn.
                            If responseObject.liquidaciones Is Nothing OrElse responseObject.liquidaciones(0).liquidacion Is Nothing Then
                            Else
                                ' The broker CUIT and broker gross income number are updated only
                                ' when flagged as present. The other values are overwritten on
                                ' every reply that has a liquidacion part.
                                Me.lpgcuitComprador = responseObject.liquidaciones(0).liquidacion.cuitComprador.ToString()
                                If responseObject.liquidaciones(0).liquidacion.cuitCorredorSpecified Then
                                    Me.lpgcuitCorredor = responseObject.liquidaciones(0).liquidacion.cuitCorredor.ToString()
                                End If
                                Me.lpgcuitVendedor = responseObject.liquidaciones(0).liquidacion.cuitVendedor.ToString()
                                Me.lpgdatosadicionales = responseObject.liquidaciones(0).liquidacion.datosAdicionales

                                ' 16-10-2017 ---------------------------------------------------------------------
                                ' Liquidacion primaria granos con fecha precio operacion
                                Me.lpgfechaPrecioOperacion = responseObject.liquidaciones(0).liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                                ' 16-10-2017 ---------------------------------------------------------------------

                                ' 16-10-2017 ---------------------------------------------------------------------
                                ' Liquidacion primaria granos con liquida corredor
                                Me.lpgliquidaCorredor = responseObject.liquidaciones(0).liquidacion.liquidaCorredor.ToString()
                                ' 16-10-2017 ---------------------------------------------------------------------

                                Me.lpgnroIngBrutoComprador = responseObject.liquidaciones(0).liquidacion.nroIngBrutoComprador.ToString()
                                If responseObject.liquidaciones(0).liquidacion.nroIngBrutoCorredorSpecified Then
                                    Me.lpgnroIngBrutoCorredor = responseObject.liquidaciones(0).liquidacion.nroIngBrutoCorredor.ToString()
                                End If
                                Me.lpgnroIngBrutoVendedor = responseObject.liquidaciones(0).liquidacion.nroIngBrutoVendedor.ToString()
                                Me.lpgnroOrden = responseObject.liquidaciones(0).liquidacion.nroOrden.ToString()
                                ' Both prices are converted to Double, and the date above uses the
                                ' same eight-digit year-month-day format as in Test mode.
                                Me.lpgprecioFleteTn = Convert.ToDouble(responseObject.liquidaciones(0).liquidacion.precioOperacionTn)
                                Me.lpgprecioRefTn = Convert.ToDouble(responseObject.liquidaciones(0).liquidacion.precioReferenciaTn)
                                ' 30-08-2017 ---------------------------------------------------------------------
                                ' Liquidaciones 2do tipo
                                Me.lpgpesonetosincertificado = responseObject.liquidaciones(0).liquidacion.pesoNetoEnTn
                                ' 30-08-2017 ---------------------------------------------------------------------
                                Me.lpgcampaniaPPal = responseObject.liquidaciones(0).liquidacion.campania.ToString()
                            End If


                            ' Acciones valor 1
                            ' 06-09-2017
                            ' Si tiene ajuste
                            If responseObject.liquidaciones Is Nothing OrElse responseObject.liquidaciones(0).ajuste Is Nothing Then
                            Else
                                ' Only a reply with an ajuste part changes lpgImputacion, the
                                ' three concept fields and lpgTipoAjuste. Otherwise they keep
                                ' their previous values.
                                Me.lpgImputacion = 1
                                Me.lpgconceptoImporteIva0 = 0
                                Me.lpgconceptoImporteIva105 = ""
                                Me.lpgconceptoImporteIva21 = ""
                                ' 06-09-2017 ---------------------------------------------------------------------
                                ' Liquidacion primaria granos con ajuste primaria campaña
                                Me.lpgTipoAjuste = responseObject.liquidaciones(0).ajuste.tipoAjuste
                                ' 06-09-2017 ---------------------------------------------------------------------
                            End If

                        End If


                    Catch ex As Exception
                        ' Any failure from the COE conversion through the reply mapping is
                        ' recorded as error 66. Fields already copied before the failure are not
                        ' rolled back.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        blnTodoOK = False
                    End Try

                    ' 04-09-2017 xml tambien Consulta
                    If Not (ArchivoXMLRecibido = "") Then
                        ' The production reply is serialized with its own type. The dump runs even
                        ' after a failed call, and its errors go only to strArchivoXMLError.
                        Try
                            ' Creamos un XmlSerializer para la respuesta
                            Dim serializador As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIP.LsgConsultaReturnType))
                            ' Creamos un fichero para escribir
                            Dim escritor As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            ' Serializamos el objeto y lo escribimos en el fichero
                            serializador.Serialize(escritor, responseObject)
                            escritor.Close()
                        Catch exm As Exception
                            strArchivoXMLError = exm.Message
                        End Try
                    End If
                End If
            End If
        End If
        ' The result reflects only whether a reply arrived and was processed without an exception.
        ' Errors listed inside the reply, and the skipped production path without a valid license,
        ' both return True.
        Return blnTodoOK
    End Function


    ' 06-09-2017 ---------------------------------------------------------------------
    ' Liquidaciones primarias granos
    ''' <summary>
    ''' Consulta una liquidación con cae emitido por punto de emisión y número de orden
    ''' </summary>
    ''' <returns>boolean</returns>
    Public Function cgConsultarXNroOrden(cptoEmision As String, cNumeroOrden As String) As Boolean
        ' This uses the same reset as lsgConsultarXCoe. Here the stored replies
        ' xlpgRespuestaCGConsultar and xlpgRespuestaCGConsultarReal are cleared, and only the one
        ' for the active mode is assigned again after the call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnTodoOK As Boolean = True
        ' Controlo de los elementos para carga de i.tem detallle
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' Creo las clases para guardar la respuesta
        lpgxRespuesta = Nothing

        ' Both stored replies are set to Nothing, so the one for the inactive mode always reads
        ' Nothing after this method runs.
        xlpgRespuestaCGConsultar = Nothing
        xlpgRespuestaCGConsultarReal = Nothing
        Dim I As Integer = 0
        ' Unlike lsgConsultarXCoe, the production branch of this method has no lsgLicenciaValida
        ' check.
        If Modo = modoFiscal.Test Then
            Dim authRequest As New WSAFIPFE.lpgAFIPTest.LpgAuthType
            ' Asigna el acceso al webservice
            Try
                authRequest.cuit = CType(cuit, Long)
                authRequest.token = lpgtoken
                authRequest.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try
            If blnTodoOK Then
                ' The reply type differs from lsgConsultarXCoe. It exposes a cabecera instead of a
                ' liquidaciones array, so there is no index 0 access here.
                Dim responseObject As WSAFIPFE.lpgAFIPTest.CgConsultarReturnType = Nothing
                Try
                    Dim responseService As New WSAFIPFE.lpgAFIPTest.LpgService
                    responseService.Url = Me.lpgDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        ' Asigna la información de un proxy
                        responseService.Proxy = CType(Me.proxydatos(),  _
                              System.Net.IWebProxy)
                    End If
                    Dim binPDF As String
                    Dim bOnlyResumen As Boolean
                    If lpgPDF = "" Then
                        binPDF = CType(1, String)
                        bOnlyResumen = True
                    Else
                        binPDF = CType(0, String)
                        bOnlyResumen = False
                    End If
                    ' The emission point and order number are converted with CType inside the Try,
                    ' so an empty or non-numeric string throws and ends as error 66. No PDF flag
                    ' is sent here, so lpgPDF only decides whether a PDF that comes back is saved.
                    responseObject = responseService.cgConsultarXNroOrden(authRequest, CType(cptoEmision, Long), CType(cNumeroOrden, Long))

                    ' Aqui grabo el PDF en el archivo que corresponda
                    If lpgPDF = "" OrElse responseObject Is Nothing OrElse responseObject.pdf Is Nothing Then
                    Else
                        ' In Test mode the PDF is written before the Nothing check, which is why
                        ' the guard above also tests responseObject itself. In production the
                        ' write happens after the errors and header are loaded.
                        System.IO.File.WriteAllBytes(lpgPDF, responseObject.pdf)
                    End If

                    ' The raw reply is kept in xlpgRespuestaCGConsultar even when it is Nothing,
                    ' so callers can read fields beyond the header from it. It is assigned before
                    ' the errors are loaded.
                    xlpgRespuestaCGConsultar = responseObject
                    ' A Nothing reply returns False without setting an error number. A non-Nothing
                    ' reply returns True even when its error arrays are filled.
                    If responseObject Is Nothing Then
                        blnTodoOK = False
                    Else
                        blnTodoOK = True

                        ' Cargando los errores
                        ' 08-03-2017 ---------------------------------------------------------------
                        ' Parche rápido luego de cambio de 
                        ' servidores de la AFIP (Errores de formato)
                        If responseObject.errores Is Nothing Then
                        Else
                            lpgCargarErrores(responseObject.errores, TipoError.Errores)
                        End If
                        If responseObject.erroresFormato Is Nothing Then
                        Else
                            lpgCargarErrores(responseObject.erroresFormato, TipoError.ErroresFormato)
                        End If
                        ' 07-03-2017 ---------------------------------------------------------------

                        ' Cabecera para confirmar
                        If responseObject.cabecera Is Nothing Then
                        Else
                            ' Only nroOrden and ptoEmision of the cabecera are copied into
                            ' lpgxRespuesta, with ptoEmision stored as text. With no cabecera,
                            ' these fields are left as they were.
                            lpgxRespuesta.nroOrden = responseObject.cabecera.nroOrden
                            lpgxRespuesta.ptoemision = responseObject.cabecera.ptoEmision.ToString()
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnTodoOK = False
                End Try

                ' 04-09-2017 xml tambien Consulta
                If Not (ArchivoXMLRecibido = "") Then
                    ' The Test reply is serialized after the Try, whether the call worked or not.
                    ' StreamWriter overwrites the target file, and any failure is kept only in
                    ' strArchivoXMLError.
                    Try
                        ' Creamos un XmlSerializer para la respuesta
                        Dim serializador As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIPTest.CgConsultarReturnType))
                        ' Creamos un fichero para escribir
                        Dim escritor As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        ' Serializamos el objeto y lo escribimos en el fichero
                        serializador.Serialize(escritor, responseObject)
                        escritor.Close()
                    Catch exm As Exception
                        ' This message is not cleared at the start of the method, so it can hold a
                        ' failure from an earlier call.
                        strArchivoXMLError = exm.Message
                    End Try
                End If
            End If
        Else
            ' The production credential is built with the same conversion rule as in Test mode, so
            ' a cuit that cannot become a Long gives error 55 and no request is sent.
            Dim authRequest As New WSAFIPFE.lpgAFIP.LpgAuthType
            ' Asigna el acceso al webservice
            Try
                authRequest.cuit = CType(cuit, Long)
                authRequest.token = lpgtoken
                authRequest.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try
            If blnTodoOK Then
                ' The production reply type mirrors the Test one but comes from the lpgAFIP proxy,
                ' which is why the serializer below uses the lpgAFIP type.
                Dim responseObject As WSAFIPFE.lpgAFIP.CgConsultarReturnType = Nothing
                Try
                    Dim responseService As New WSAFIPFE.lpgAFIP.LpgService
                    responseService.Url = Me.lpgDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        ' Asigna la información de un proxy
                        responseService.Proxy = CType(Me.proxydatos(),  _
                              System.Net.IWebProxy)
                    End If
                    Dim binPDF As String
                    Dim bOnlyResumen As Boolean
                    If lpgPDF = "" Then
                        binPDF = CType(1, String)
                        bOnlyResumen = True
                    Else
                        binPDF = CType(0, String)
                        bOnlyResumen = False
                    End If
                    ' The same conversions and call as in Test mode are used, against
                    ' lpgDireccionServicioURL and with the same optional proxy.
                    responseObject = responseService.cgConsultarXNroOrden(authRequest, CType(cptoEmision, Long), CType(cNumeroOrden, Long))

                    ' The production reply is stored before it is checked for Nothing, so
                    ' xlpgRespuestaCGConsultarReal can be Nothing when False is returned.
                    xlpgRespuestaCGConsultarReal = responseObject

                    If responseObject Is Nothing Then
                        blnTodoOK = False
                    Else
                        blnTodoOK = True

                        ' Cargando los errores
                        ' 08-03-2017 ---------------------------------------------------------------
                        ' Parche rápido luego de cambio de 
                        ' servidores de la AFIP (Errores de formato)
                        If responseObject.errores Is Nothing Then
                        Else
                            lpgCargarErroresReal(responseObject.errores, TipoError.Errores)
                        End If
                        If responseObject.erroresFormato Is Nothing Then
                        Else
                            lpgCargarErroresReal(responseObject.erroresFormato, TipoError.ErroresFormato)
                        End If
                        ' 07-03-2017 ---------------------------------------------------------------

                        ' Cabecera para confirmar
                        If responseObject.cabecera Is Nothing Then
                        Else
                            ' The header copy is the same as in Test mode: order number and
                            ' emission point as text, and only when a cabecera is present.
                            lpgxRespuesta.nroOrden = responseObject.cabecera.nroOrden
                            lpgxRespuesta.ptoemision = responseObject.cabecera.ptoEmision.ToString()
                        End If

                        ' Aqui grabo el PDF en el archivo que corresponda
                        If lpgPDF = "" Or responseObject.pdf Is Nothing Then
                        Else
                            ' Here the PDF is written last, after the errors and header are
                            ' loaded. A write failure therefore leaves those already filled but
                            ' still returns False with error 66 through the Catch.
                            System.IO.File.WriteAllBytes(lpgPDF, responseObject.pdf)
                        End If
                    End If

                Catch ex As Exception
                    ' Conversion, call, mapping and PDF write failures all end here as error 66.
                    ' Data stored before the failure stays in place.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnTodoOK = False
                End Try

                ' 04-09-2017 xml tambien Consulta
                If Not (ArchivoXMLRecibido = "") Then
                    ' The production reply is serialized with its own proxy type. The dump runs
                    ' after the Try whatever its outcome, and its failure does not affect the
                    ' return value.
                    Try
                        ' Creamos un XmlSerializer para la respuesta
                        Dim serializador As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIP.CgConsultarReturnType))
                        ' Creamos un fichero para escribir
                        Dim escritor As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        ' Serializamos el objeto y lo escribimos en el fichero
                        serializador.Serialize(escritor, responseObject)
                        escritor.Close()
                    Catch exm As Exception
                        strArchivoXMLError = exm.Message
                    End Try
                End If
            End If

        End If
        ' The result is True only when a reply came back and no exception was caught. Service
        ' errors inside the reply do not change it, so callers also need to inspect the loaded
        ' error data.
        Return blnTodoOK
    End Function


#End Region

End Class
