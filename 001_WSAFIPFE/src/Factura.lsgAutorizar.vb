Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports WSAFIPFE.WSAFIPFEService

Partial Public Class Factura

#Region "LPG"
    ''' <summary>
    ''' Sends one grain settlement for authorization and returns False on any failure, leaving the
    ''' message and code in strUltimoMensajeError and iUltimoNumeroError. The code is 55 when
    ''' filling the auth header fails, 6 when building the request fails and 66 when the service
    ''' call fails. If Modo is not Test and lsgLicenciaValida is False, nothing is sent and the
    ''' function returns True.
    ''' </summary>
    Friend Function lsgAutorizar() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The result starts True and is set False only by the three Catch blocks or by a missing
        ' reply. Every later step in a branch depends on it still being True after the header
        ' step.
        Dim blnResultado As Boolean = True
        ' The error and list counters are reset here, so results from a previous call are not
        ' mixed with this one.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' A new lpgRespuesta each call keeps no totals or authorization code from an earlier call.
        ' Fields the service leaves unspecified stay at their defaults.
        lpgxRespuesta = New lpgRespuesta
        ' Test and production use separate service proxy types, so the two branches are copies. A
        ' change to one branch must be repeated in the other.
        If Modo = modoFiscal.Test Then
            ' iTmp is shared by the deduction, retention and optional loops, and each loop
            ' restarts it at 0.
            Dim iTmp As Integer
            ' Only the auth object is created at declaration. The request is created inside the
            ' Try below, so a failure while building it is reported as error 6 rather than 55.
            Dim pObjAuth As New lpgAFIPTest.LpgAuthType
            Dim pObjRequest As lpgAFIPTest.LsgLiqBaseType
            Dim pObjResponse As lpgAFIPTest.LsgReturnType
            Dim pObjDeduccion() As lpgAFIPTest.LsgDeduccionType
            Dim objDeduccion As lpgAFIPTest.LsgDeduccionType
            Dim pObjOpcional() As lpgAFIPTest.LpgCodigoDescripcionType
            Dim objOpcional As lpgAFIPTest.LpgCodigoDescripcionType
            Dim pObjRetencion() As lpgAFIPTest.LsgPercepcionType
            Dim objRetencion As lpgAFIPTest.LsgPercepcionType


            'CABECERA
            Try
                ' Any exception while filling these three header fields is caught below. After
                ' that, no request is built and no call is made.
                pObjAuth.cuit = cuit
                pObjAuth.token = lpgtoken
                pObjAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try

            ' When the header step failed, this whole block is skipped, so no request file, reply
            ' file or service call is produced.
            If blnResultado Then
                'REQUESTs
                Try
                    ' From here to the outer Catch, any exception not caught by a nested Try ends
                    ' the attempt with error 6.
                    pObjRequest = New lpgAFIPTest.LsgLiqBaseType
                    'DEDUCCIONes
                    If lpgdeduccionesItemCantidad = 0 Then
                        ' A Nothing array makes XmlSerializer leave the element out of the
                        ' request, so no empty list is sent.
                        pObjDeduccion = Nothing
                    Else
                        ' ReDim takes the upper bound, so a count of 3 gives elements 0 to 2.
                        ReDim pObjDeduccion(lpgdeduccionesItemCantidad - 1)
                        ' With a count of 2, iTmp runs 0 and 1 and fills both slots made by the
                        ' ReDim above.
                        For iTmp = 0 To lpgdeduccionesItemCantidad - 1
                            ' A fresh item object on each pass keeps the slots separate. Reusing
                            ' one object would leave every slot pointing at the values written
                            ' last.
                            objDeduccion = New lpgAFIPTest.LsgDeduccionType
                            ' lpgIndiceItem is set to the loop index before the item values are
                            ' read. Keep that order when adding fields.
                            lpgIndiceItem = iTmp
                            objDeduccion.alicuotaIVA = lpgdeduccionalicuotaIva
                            objDeduccion.baseCalculo = lpgdeduccionbaseCalculo
                            objDeduccion.detalleAclaratoria = lpgdeducciondetalleAclaratorio
                            ' Slots are filled by position, so the array order follows the item
                            ' index order.
                            pObjDeduccion(iTmp) = objDeduccion
                        Next iTmp
                    End If
                    'RETENCION
                    If lpgretencionesItemCantidad = 0 Then
                        pObjRetencion = Nothing
                    Else
                        ' A retention count of 2 makes slots 0 and 1. The filled array is attached
                        ' to the request as percepcion further down.
                        ReDim pObjRetencion(lpgretencionesItemCantidad - 1)
                        For iTmp = 0 To lpgretencionesItemCantidad - 1
                            objRetencion = New lpgAFIPTest.LsgPercepcionType
                            lpgIndiceItem = iTmp
                            ' Retention items take the rate in alicuota, while deduction items
                            ' take it in alicuotaIVA. The two proxy item types name this field
                            ' differently.
                            objRetencion.alicuota = lpgretencionalicuota
                            objRetencion.baseCalculo = lpgretencionbaseCalculo
                            objRetencion.detalleAclaratoria = lpgretenciondetalleAclaratorio
                            pObjRetencion(iTmp) = objRetencion
                        Next iTmp
                    End If

                    ' OPCIONAL
                    If lpgopcionalesItemCantidad = 0 Then
                        pObjOpcional = Nothing
                    Else
                        ' Optional items carry only a code and a description, set once per index
                        ' like the other two lists.
                        ReDim pObjOpcional(lpgopcionalesItemCantidad - 1)
                        For iTmp = 0 To lpgopcionalesItemCantidad - 1
                            objOpcional = New lpgAFIPTest.LpgCodigoDescripcionType
                            lpgIndiceItem = iTmp
                            objOpcional.codigo = lpgopcionCodigo
                            objOpcional.descripcion = lpgopcionDescripcion
                            pObjOpcional(iTmp) = objOpcional
                        Next iTmp
                    End If

                    ' The optional list is attached now, while deductions and retentions are
                    ' attached later. All three are set before the request is saved or sent, so
                    ' this order does not change what goes out.
                    pObjRequest.opcionales = pObjOpcional
                    ' The reply is cleared before the call, so when the call throws, the reply
                    ' file below is written from Nothing.
                    pObjResponse = Nothing

                    ' Any value other than "S", including an empty string, is sent as N.
                    If lpgactuaCorredor = "S" Then
                        ' The comparison is exact, so a lower-case s is also sent as N.
                        pObjRequest.actuaCorredor = lpgAFIPTest.LpgSiNoType.S
                    Else
                        pObjRequest.actuaCorredor = lpgAFIPTest.LpgSiNoType.N
                    End If

                    ' XmlSerializer writes actuaCorredor only when this flag is True. Setting
                    ' lpgactuaCorredorNo drops the element whatever lpgactuaCorredor holds.
                    pObjRequest.actuaCorredorSpecified = Not lpgactuaCorredorNo

                    ' The VAT rate is always copied, but it reaches the request XML only while
                    ' lpgalicIvaOperacionNo is False.
                    pObjRequest.alicIvaOperacion = lpgalicIvaOperacion
                    pObjRequest.alicIvaOperacionSpecified = Not lpgalicIvaOperacionNo
                    pObjRequest.codGrano = lpgcodGrano
                    pObjRequest.campaniaPPal = lpgcampaniaPPal

                    ' A factor of 0 falls back to 1, so the division below cannot divide by zero.
                    Dim pesonetoFactor As Integer
                    ' Starting at 1 leaves the weight unchanged when no factor was configured.
                    pesonetoFactor = 1
                    If lpgpesonetoFactor <> 0 Then
                        pesonetoFactor = lpgpesonetoFactor
                    End If
                    ' The "/" operator divides as Double, so a weight of 30000 with a factor of
                    ' 1000 gives 30. CLng throws on a non-numeric weight, and the outer Catch
                    ' reports that as error 6.
                    pObjRequest.cantidadTn = CLng(lpgpesonetosincertificado) / pesonetoFactor

                    pObjRequest.codLocalidad = lpgcodLocalidadProcedencia
                    pObjRequest.codProvincia = lpgcodProvProcedencia
                    pObjRequest.codPuerto = lpgcodPuerto
                    ' Buyer and seller CUITs have no Specified switch here and are sent as they
                    ' stand. The broker CUIT is dropped from the XML when lpgcuitCorredorNo is
                    ' True.
                    pObjRequest.cuitComprador = lpgcuitComprador
                    pObjRequest.cuitCorredor = lpgcuitCorredor
                    pObjRequest.cuitCorredorSpecified = Not lpgcuitCorredorNo
                    pObjRequest.cuitVendedor = lpgcuitVendedor
                    pObjRequest.datosAdicionales = lpgdatosadicionales

                    ' The date must be exactly eight digits in year, month, day order. Any other
                    ' form throws FormatException, which ends up as error 6.
                    pObjRequest.fechaPrecioOperacion = System.DateTime.ParseExact(lpgfechaPrecioOperacion, "yyyyMMdd", Nothing)

                    ' Unlike actuaCorredor above, no Specified flag is set for liquidaCorredor
                    ' here. The S test is the same exact comparison.
                    If lpgliquidaCorredor = "S" Then
                        pObjRequest.liquidaCorredor = lpgAFIPTest.LpgSiNoType.S
                    Else
                        pObjRequest.liquidaCorredor = lpgAFIPTest.LpgSiNoType.N
                    End If


                    pObjRequest.nroActVendedor = lpgnroActComprador
                    ' Gross income numbers for buyer, broker and seller are copied as they stand.
                    ' Only the broker number has a Specified switch, driven by
                    ' lpgnroIngBrutoCorredorNo.
                    pObjRequest.nroIngBrutoComprador = lpgnroIngBrutoComprador
                    pObjRequest.nroIngBrutoCorredor = lpgnroIngBrutoCorredor
                    pObjRequest.nroIngBrutoVendedor = lpgnroIngBrutoVendedor
                    pObjRequest.nroIngBrutoCorredorSpecified = Not lpgnroIngBrutoCorredorNo

                    ' Order number and issue point are sent as given. When the reply carries an
                    ' autorizacion block, its values are stored back into lpgxRespuesta.
                    pObjRequest.nroOrden = lpgnroOrden
                    pObjRequest.desPuertoLocalidad = lpgdesPuertoLocalidad
                    pObjRequest.precioOperacion = lpgprecioOperacion
                    ' Prices are passed through unchanged, and no scaling like the weight factor
                    ' is applied to them.
                    pObjRequest.precioRefTn = lpgprecioRefTn
                    pObjRequest.ptoEmision = lpgptoEmision

                    ' An empty contract number is sent as Nothing, so the element is left out
                    ' rather than sent empty.
                    If lpgnumerContrato = "" Then
                        pObjRequest.numeroContrato = Nothing
                    Else
                        pObjRequest.numeroContrato = lpgnumerContrato
                    End If


                    ' The retention items built above travel in the percepcion element of the
                    ' request.
                    pObjRequest.deduccion = pObjDeduccion
                    pObjRequest.percepcion = pObjRetencion
                    'OPCIONAL:grabar el Request
                    If ArchivoXMLEnviado <> "" Then
                        ' A failure while saving the request only records its message in
                        ' strArchivoXMLError. blnResultado is untouched and the service call still
                        ' runs.
                        Try
                            Dim writerq As StreamWriter
                            Dim x2 As XmlSerializer
                            ' The serializer is built for the test request type. The production
                            ' branch needs its own serializer for the lpgAFIP type.
                            x2 = New XmlSerializer(GetType(lpgAFIPTest.LsgLiqBaseType))
                            ' StreamWriter creates the file at ArchivoXMLEnviado or overwrites one
                            ' already there.
                            writerq = New StreamWriter(ArchivoXMLEnviado)
                            x2.Serialize(writerq, pObjRequest)
                            writerq.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Try
                        ' A new service client is made on every call, so URL and proxy settings
                        ' from an earlier call do not carry over.
                        Dim objWS As New lpgAFIPTest.LpgService
                        objWS.Url = lpgDireccionServicioTestURL
                        ' A proxy is set only when ProxyUserName is not empty. Otherwise the
                        ' service object keeps its default proxy.
                        If ProxyUserName = "" Then
                        Else
                            objWS.Proxy = proxydatos()
                        End If

                        Dim objFacturaPapel As lpgAFIPTest.LsgFacturaPapelBaseType

                        ' No paper invoice data is sent with the settlement.
                        objFacturaPapel = Nothing

                        ' The call takes the header, the request and the empty paper invoice
                        ' argument. Any exception it throws is caught below as error 66, and the
                        ' outer error 6 Catch does not see it.
                        pObjResponse = objWS.lsgAutorizar(pObjAuth, pObjRequest, objFacturaPapel)

                        ' A missing reply counts as failure, but no error code or message is set
                        ' for it.
                        If pObjResponse Is Nothing Then
                            blnResultado = False
                        Else
                            ' A reply counts as success even when it carries errors. Callers must
                            ' check the loaded errors and the authorization code as well.
                            blnResultado = True

                            ' CABECERA errores
                            If Not pObjResponse.errores Is Nothing Then
                                ' Service errors are loaded before format errors, and both are
                                ' loaded when the reply has both lists.
                                lpgCargarErrores(pObjResponse.errores, TipoError.Errores)
                            End If
                            If Not pObjResponse.erroresFormato Is Nothing Then
                                lpgCargarErrores(pObjResponse.erroresFormato, TipoError.ErroresFormato)
                            End If

                            ' Without an autorizacion block, lpgxRespuesta keeps the defaults from
                            ' the New at the start, even though the result is True.
                            If Not pObjResponse.autorizacion Is Nothing Then
                                ' Each value is copied only when its Specified flag is set. An
                                ' absent field keeps the default from the new lpgRespuesta.
                                If pObjResponse.autorizacion.coeSpecified Then
                                    ' The settlement code is copied only when the service marks it
                                    ' present. Otherwise coe keeps its default value.
                                    lpgxRespuesta.coe = pObjResponse.autorizacion.coe
                                End If
                                If pObjResponse.autorizacion.fechaLiquidacionSpecified Then
                                    lpgxRespuesta.fechaLiquidacion = pObjResponse.autorizacion.fechaLiquidacion
                                End If

                                If pObjResponse.autorizacion.importeIvaSpecified Then
                                    lpgxRespuesta.importeiva = pObjResponse.autorizacion.importeIva
                                End If

                                If pObjResponse.autorizacion.operacionConIvaSpecified Then
                                    lpgxRespuesta.operacionConIva = pObjResponse.autorizacion.operacionConIva
                                End If

                                ' nroOrden and ptoEmision have no Specified flag and are always
                                ' copied once autorizacion is present.
                                lpgxRespuesta.nroOrden = pObjResponse.autorizacion.nroOrden
                                lpgxRespuesta.ptoemision = pObjResponse.autorizacion.ptoEmision

                                If pObjResponse.autorizacion.subTotalSpecified Then
                                    lpgxRespuesta.subtotal = pObjResponse.autorizacion.subTotal
                                End If
                                If pObjResponse.autorizacion.totalPercepcionesSpecified Then
                                    ' The reply's perception total is stored as totalRetencion,
                                    ' matching the retention items that were sent as percepcion.
                                    lpgxRespuesta.totalRetencion = pObjResponse.autorizacion.totalPercepciones
                                End If
                                If pObjResponse.autorizacion.totalDeduccionesSpecified Then
                                    lpgxRespuesta.totalDeduccion = pObjResponse.autorizacion.totalDeducciones
                                End If

                            End If
                        End If

                    Catch ex As Exception
                        ' Code 66 marks a failure in the call or while reading its reply. The
                        ' message is the exception's own text.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        blnResultado = False
                    End Try

                    'OPCIONAL:grabar el Response
                    If ArchivoXMLRecibido <> "" Then
                        ' The reply file is written after the call whatever its outcome, so a
                        ' failed call can still leave a file here.
                        Try
                            Dim writer As StreamWriter
                            Dim x As XmlSerializer
                            ' The serializer type must match this branch's reply type. Test
                            ' replies use lpgAFIPTest.LsgReturnType.
                            x = New XmlSerializer(GetType(lpgAFIPTest.LsgReturnType))
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, pObjResponse)
                            writer.Close()
                        Catch ex As Exception
                            ' Save errors go to strArchivoXMLError and never change the return
                            ' value or the error code.
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Exceptions from the call are caught by the inner Try as 66, so error 6
                    ' points at building the request, such as a non-numeric weight or a badly
                    ' formed date.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResultado = False
                End Try
            End If
        ElseIf lsgLicenciaValida Then
            ' These are the same steps as the test branch, but with the lpgAFIP proxy types. The
            ' locals are declared again because each branch has its own scope.
            Dim iTmp As Integer
            Dim pObjAuth As New lpgAFIP.LpgAuthType
            Dim pObjRequest As lpgAFIP.LsgLiqBaseType
            Dim pObjResponse As lpgAFIP.LsgReturnType
            Dim pObjDeduccion() As lpgAFIP.LsgDeduccionType
            Dim objDeduccion As lpgAFIP.LsgDeduccionType
            Dim pObjOpcional() As lpgAFIP.LpgCodigoDescripcionType
            Dim objOpcional As lpgAFIP.LpgCodigoDescripcionType
            Dim pObjRetencion() As lpgAFIP.LsgPercepcionType
            Dim objRetencion As lpgAFIP.LsgPercepcionType


            'CABECERA
            Try
                ' As in the test branch, a failure while filling these header fields sets error 55
                ' and skips everything below.
                pObjAuth.cuit = cuit
                pObjAuth.token = lpgtoken
                pObjAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55

                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try

            If blnResultado Then
                'REQUESTs
                Try
                    pObjRequest = New lpgAFIP.LsgLiqBaseType
                    'DEDUCCIONes
                    If lpgdeduccionesItemCantidad = 0 Then
                        pObjDeduccion = Nothing
                    Else
                        ' The three item lists are built exactly as in the test branch, only with
                        ' lpgAFIP item types.
                        ReDim pObjDeduccion(lpgdeduccionesItemCantidad - 1)
                        For iTmp = 0 To lpgdeduccionesItemCantidad - 1
                            objDeduccion = New lpgAFIP.LsgDeduccionType
                            lpgIndiceItem = iTmp
                            objDeduccion.alicuotaIVA = lpgdeduccionalicuotaIva
                            objDeduccion.baseCalculo = lpgdeduccionbaseCalculo
                            objDeduccion.detalleAclaratoria = lpgdeducciondetalleAclaratorio
                            pObjDeduccion(iTmp) = objDeduccion
                        Next iTmp
                    End If
                    'RETENCION
                    If lpgretencionesItemCantidad = 0 Then
                        pObjRetencion = Nothing
                    Else
                        ReDim pObjRetencion(lpgretencionesItemCantidad - 1)
                        For iTmp = 0 To lpgretencionesItemCantidad - 1
                            objRetencion = New lpgAFIP.LsgPercepcionType
                            lpgIndiceItem = iTmp
                            objRetencion.alicuota = lpgretencionalicuota
                            objRetencion.baseCalculo = lpgretencionbaseCalculo
                            objRetencion.detalleAclaratoria = lpgretenciondetalleAclaratorio
                            pObjRetencion(iTmp) = objRetencion
                        Next iTmp
                    End If

                    ' OPCIONAL
                    If lpgopcionalesItemCantidad = 0 Then
                        pObjOpcional = Nothing
                    Else
                        ReDim pObjOpcional(lpgopcionalesItemCantidad - 1)
                        For iTmp = 0 To lpgopcionalesItemCantidad - 1
                            objOpcional = New lpgAFIP.LpgCodigoDescripcionType
                            ' Optional items in production take the same code and description
                            ' values for each index.
                            lpgIndiceItem = iTmp
                            objOpcional.codigo = lpgopcionCodigo
                            objOpcional.descripcion = lpgopcionDescripcion
                            pObjOpcional(iTmp) = objOpcional
                        Next iTmp
                    End If

                    pObjRequest.opcionales = pObjOpcional
                    ' Clearing the reply first means the reply file below is written from Nothing
                    ' when the call throws.
                    pObjResponse = Nothing

                    If lpgactuaCorredor = "S" Then
                        pObjRequest.actuaCorredor = lpgAFIP.LpgSiNoType.S
                    Else
                        pObjRequest.actuaCorredor = lpgAFIP.LpgSiNoType.N
                    End If

                    pObjRequest.actuaCorredorSpecified = Not lpgactuaCorredorNo

                    pObjRequest.alicIvaOperacion = lpgalicIvaOperacion
                    pObjRequest.alicIvaOperacionSpecified = Not lpgalicIvaOperacionNo
                    pObjRequest.codGrano = lpgcodGrano
                    pObjRequest.campaniaPPal = lpgcampaniaPPal

                    Dim pesonetoFactor As Integer
                    pesonetoFactor = 1
                    If lpgpesonetoFactor <> 0 Then
                        pesonetoFactor = lpgpesonetoFactor
                    End If
                    ' The weight is scaled as in the test branch: 30000 with a factor of 1000
                    ' gives 30, and a factor of 0 is treated as 1.
                    pObjRequest.cantidadTn = CLng(lpgpesonetosincertificado) / pesonetoFactor

                    ' codGrano is set again here from the same source value as above, so the
                    ' request ends up the same.
                    pObjRequest.codGrano = lpgcodGrano
                    pObjRequest.codLocalidad = lpgcodLocalidadProcedencia
                    pObjRequest.codProvincia = lpgcodProvProcedencia
                    pObjRequest.codPuerto = lpgcodPuerto
                    pObjRequest.cuitComprador = lpgcuitComprador
                    pObjRequest.cuitCorredor = lpgcuitCorredor
                    pObjRequest.cuitCorredorSpecified = Not lpgcuitCorredorNo
                    pObjRequest.cuitVendedor = lpgcuitVendedor
                    pObjRequest.datosAdicionales = lpgdatosadicionales

                    ' The same eight-digit year, month, day form is required here. Any other form
                    ' becomes error 6.
                    pObjRequest.fechaPrecioOperacion = System.DateTime.ParseExact(lpgfechaPrecioOperacion, "yyyyMMdd", Nothing)

                    If lpgliquidaCorredor = "S" Then
                        pObjRequest.liquidaCorredor = lpgAFIP.LpgSiNoType.S
                    Else
                        pObjRequest.liquidaCorredor = lpgAFIP.LpgSiNoType.N
                    End If


                    pObjRequest.nroActVendedor = lpgnroActComprador
                    pObjRequest.nroIngBrutoComprador = lpgnroIngBrutoComprador
                    pObjRequest.nroIngBrutoCorredor = lpgnroIngBrutoCorredor
                    pObjRequest.nroIngBrutoVendedor = lpgnroIngBrutoVendedor
                    pObjRequest.nroIngBrutoCorredorSpecified = Not lpgnroIngBrutoCorredorNo

                    pObjRequest.nroOrden = lpgnroOrden
                    pObjRequest.desPuertoLocalidad = lpgdesPuertoLocalidad
                    pObjRequest.precioOperacion = lpgprecioOperacion
                    pObjRequest.precioRefTn = lpgprecioRefTn
                    pObjRequest.ptoEmision = lpgptoEmision

                    ' An empty contract number becomes Nothing here too, so the element is left
                    ' out of the production request.
                    If lpgnumerContrato = "" Then
                        pObjRequest.numeroContrato = Nothing
                    Else
                        pObjRequest.numeroContrato = lpgnumerContrato
                    End If


                    pObjRequest.deduccion = pObjDeduccion
                    pObjRequest.percepcion = pObjRetencion
                    'OPCIONAL:grabar el Request
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writerq As StreamWriter
                            Dim x2 As XmlSerializer
                            x2 = New XmlSerializer(GetType(lpgAFIP.LsgLiqBaseType))
                            writerq = New StreamWriter(ArchivoXMLEnviado)
                            x2.Serialize(writerq, pObjRequest)
                            writerq.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Try
                        Dim objWS As New lpgAFIP.LpgService
                        ' Production uses lpgDireccionServicioURL, while the test branch uses
                        ' lpgDireccionServicioTestURL.
                        objWS.Url = lpgDireccionServicioURL
                        ' With no proxy user name, the client keeps its default proxy, as in the
                        ' test branch.
                        If ProxyUserName = "" Then
                        Else
                            objWS.Proxy = proxydatos()
                        End If

                        Dim objFacturaPapel As lpgAFIP.LsgFacturaPapelBaseType

                        ' No paper invoice data is sent in production either.
                        objFacturaPapel = Nothing

                        ' Exceptions from the production call land in the Catch below as error 66.
                        pObjResponse = objWS.lsgAutorizar(pObjAuth, pObjRequest, objFacturaPapel)

                        If pObjResponse Is Nothing Then
                            blnResultado = False
                        Else
                            blnResultado = True

                            ' CABECERA errores
                            If Not pObjResponse.errores Is Nothing Then
                                ' The production reply has its own error types, so it needs
                                ' lpgCargarErroresReal rather than lpgCargarErrores.
                                lpgCargarErroresReal(pObjResponse.errores, TipoError.Errores)
                            End If
                            If Not pObjResponse.erroresFormato Is Nothing Then
                                lpgCargarErroresReal(pObjResponse.erroresFormato, TipoError.ErroresFormato)
                            End If

                            ' The authorization fields are copied with the same Specified checks
                            ' as in the test branch. Unmarked fields keep their defaults from the
                            ' new lpgRespuesta.
                            If Not pObjResponse.autorizacion Is Nothing Then
                                If pObjResponse.autorizacion.coeSpecified Then
                                    lpgxRespuesta.coe = pObjResponse.autorizacion.coe
                                End If
                                If pObjResponse.autorizacion.fechaLiquidacionSpecified Then
                                    lpgxRespuesta.fechaLiquidacion = pObjResponse.autorizacion.fechaLiquidacion
                                End If

                                If pObjResponse.autorizacion.importeIvaSpecified Then
                                    lpgxRespuesta.importeiva = pObjResponse.autorizacion.importeIva
                                End If

                                If pObjResponse.autorizacion.operacionConIvaSpecified Then
                                    lpgxRespuesta.operacionConIva = pObjResponse.autorizacion.operacionConIva
                                End If

                                lpgxRespuesta.nroOrden = pObjResponse.autorizacion.nroOrden
                                lpgxRespuesta.ptoemision = pObjResponse.autorizacion.ptoEmision

                                If pObjResponse.autorizacion.subTotalSpecified Then
                                    lpgxRespuesta.subtotal = pObjResponse.autorizacion.subTotal
                                End If
                                If pObjResponse.autorizacion.totalPercepcionesSpecified Then
                                    ' Here too, the perception total lands in totalRetencion.
                                    lpgxRespuesta.totalRetencion = pObjResponse.autorizacion.totalPercepciones
                                End If
                                If pObjResponse.autorizacion.totalDeduccionesSpecified Then
                                    lpgxRespuesta.totalDeduccion = pObjResponse.autorizacion.totalDeducciones
                                End If

                            End If
                        End If

                    Catch ex As Exception
                        ' The code is 66 in both branches, so the number alone does not show which
                        ' mode failed.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        blnResultado = False
                    End Try
                    'OPCIONAL:grabar el Response
                    If ArchivoXMLRecibido <> "" Then
                        ' The reply is saved with the production reply type, and it is written
                        ' even when the call failed.
                        Try
                            Dim writer As StreamWriter
                            Dim x As XmlSerializer
                            x = New XmlSerializer(GetType(lpgAFIP.LsgReturnType))
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, pObjResponse)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Error 6 in production also means the request could not be built, for example
                    ' because of a non-numeric weight or a bad date.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResultado = False
                End Try
            End If

        End If

        ' Also True when neither branch ran.
        Return blnResultado
    End Function


#End Region
End Class
