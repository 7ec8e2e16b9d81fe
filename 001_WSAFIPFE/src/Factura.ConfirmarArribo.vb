' Confirms the arrival of a transport (carta de porte and CTG) against the CTG web service, in two
' near-identical functions: one uses the v3.0 service proxies and the other the v4.0 ones. Each
' function first clears the shared RespuestaCTG result fields and the error state. It then builds
' the auth block from gtoken, gsign and g1CTGCuitRepresentado, and only if that succeeds fills the
' request from the g1CTG fields and calls confirmarArribo. Modo picks the homologation or
' production types and URL in both steps. Results and errors come back through class fields, and a
' True return can still carry errors listed in ag1RespuestaCTGErrores.
Imports System.Xml.Serialization
Imports System.IO



Imports System.Web.Services.Protocols
Imports WSAFIPFE.g3AFIPTest
Imports WSAFIPFE.g3AFIP

Partial Public Class Factura
#Region "Valores"


   '**************************************************************************************************************

   '**************************************************************************************************************

   '**************************************************************************************************************

#End Region

   '***************************************************************************************************************
   ' Grano
   '***************************************************************************************************************
#Region "Funciones Privadas"
#End Region

#Region "Funciones Internas"
   '********************************************************************************************************************************************************
   Friend Function g2ConfirmarArribo() As Boolean  ' wsaa 2 transporte
      ' Runs the confirmation against the v3.0 service (g2 types). It returns False when the auth
      ' setup fails (error 55), when the service returns nothing (101), when a SOAP fault arrives,
      ' or when any other exception occurs (7). Otherwise it returns True, even when the reply
      ' lists errors, so callers must also check g1iRespuestaCTGErrorItemCantidad.
      Dim lresultado As Boolean
      Dim g2authTest As WSAFIPFE.g2AFIPTest.authType
      Dim g2confirmarArriboRequestTypeTest As WSAFIPFE.g2AFIPTest.confirmarArriboRequestType
      Dim g2datosConfirmarArriboTypeTest As WSAFIPFE.g2AFIPTest.datosConfirmarArriboType

      Dim g2confirmarArriboReplyTypeTest As WSAFIPFE.g2AFIPTest.operacionCTGReturnType
      Dim g2CTGService_v30Test As WSAFIPFE.g2AFIPTest.CTGService_v30

      Dim g2authProd As WSAFIPFE.g2AFIP.authType
      Dim g2confirmarArriboRequestTypeProd As WSAFIPFE.g2AFIP.confirmarArriboRequestType
      Dim g2datosConfirmarArriboTypeProd As WSAFIPFE.g2AFIP.datosConfirmarArriboType

      Dim g2confirmarArriboReplyTypeProd As WSAFIPFE.g2AFIP.operacionCTGReturnType
      Dim g2CTGService_v30Prod As WSAFIPFE.g2AFIP.CTGService_v30


      Dim i As Integer
      Dim n As Integer

      Dim x As XmlSerializer
      Dim writer As StreamWriter


      ' Starts as True, and every failure path below only sets it to False; the service block runs
      ' only while it is still True.
      lresultado = True
      strUltimoMensajeError = ""
      iUltimoNumeroError = 0

      ' Clears every response field, including the emission date, the validity dates and the
      ' control count that this function never fills. After a confirmation these read as empty or
      ' zero rather than keeping values from an earlier CTG operation.
      g1lRespuestaCTGCartaPorte = 0
      g1lRespuestaCTGCodigoOperacion = 0
      g1strRespuestaCTGFecha = ""
      g1lRespuestaCTG = 0
      g1strRespuestaCTGFechaEmision = ""
      g1strRespuestaCTGVigenciaDesde = ""
      g1strRespuestaCTGVigenciaHasta = ""
      g1iRespuestaCTGControlItemCantidad = 0

      g1iRespuestaCTGErrorItemCantidad = 0
      ' ReDim with upper bound 0 leaves a one-element array, not an empty one, so callers must use
      ' the item counts rather than the array lengths to know how many entries are real.
      ReDim ag1RespuestaCTGControles(0)

      g1iRespuestaCTGErrorItemCantidad = 0
      ReDim ag1RespuestaCTGErrores(0)

      '****************************************************************************************************************************************
      '' define autenticacion del servicio de factura electroica
      '****************************************************************************************************************************************
      If Modo = modoFiscal.Test Then     'Homologacion
         g2authTest = New WSAFIPFE.g2AFIPTest.authType
         Try
            g2authTest.cuitRepresentado = g1CTGCuitRepresentado
            g2authTest.token = gtoken
            g2authTest.sign = gsign
         Catch ex1 As Exception
            ' Any exception while filling the credentials is reported as code 55 with its message,
            ' and it blocks the service call because lresultado is now False.
            iUltimoNumeroError = 55 'g2TokenInvalido
            strUltimoMensajeError = ex1.Message
            lresultado = False
         End Try
      Else               'Produccion
         g2authProd = New WSAFIPFE.g2AFIP.authType
         Try
            g2authProd.cuitRepresentado = g1CTGCuitRepresentado
            g2authProd.token = gtoken
            g2authProd.sign = gsign
         Catch ex2 As Exception
            iUltimoNumeroError = 55 'g2TokenInvalido
            strUltimoMensajeError = ex2.Message
            lresultado = False
         End Try
      End If
      '****************************************************************************************************************************************
      '' invoca al servicio de autorizacion
      '****************************************************************************************************************************************
      If lresultado Then

         If Modo = modoFiscal.Test Then   'Homologacion
            Try
               g2confirmarArriboRequestTypeTest = New g2AFIPTest.confirmarArriboRequestType
               g2datosConfirmarArriboTypeTest = New g2AFIPTest.datosConfirmarArriboType

               g2CTGService_v30Test = New g2AFIPTest.CTGService_v30
               ' The endpoint comes from g2DireccionServicioTestURL and is set on each new client
               ' instance before the call.
               g2CTGService_v30Test.Url = g2DireccionServicioTestURL

               ' A proxy is configured only when ProxyUserName is non-empty; otherwise the
               ' client's Proxy property is left as it was created.
               If ProxyUserName = "" Then
               Else
                  g2CTGService_v30Test.Proxy = proxydatos()
               End If

               g2confirmarArriboRequestTypeTest.auth = g2authTest

               ' XmlSerializer writes the establecimiento element only when
               ' establecimientoSpecified is True. Setting g1CTGEstablecimientoNO to True
               ' therefore drops the establishment from the request, even though its value is
               ' still assigned a few lines below.
               g2datosConfirmarArriboTypeTest.establecimientoSpecified = Not g1CTGEstablecimientoNO

               g2datosConfirmarArriboTypeTest.cantKilosCartaPorte = g1CTGCantKilosCartaPore
               g2datosConfirmarArriboTypeTest.cartaPorte = g1CTGCartaPorte  ' XML Transporte
               g2datosConfirmarArriboTypeTest.ctg = g1CTG
               g2datosConfirmarArriboTypeTest.cuitTransportista = g1CTGCuitTrasnportista
               g2datosConfirmarArriboTypeTest.establecimiento = g1CTGEstablecimiento
               g2datosConfirmarArriboTypeTest.consumoPropio = gstrConsumoPropio
               g2datosConfirmarArriboTypeTest.cuitChofer = glCTGCUITChofer

               g2confirmarArriboRequestTypeTest.datosConfirmarArribo = g2datosConfirmarArriboTypeTest

               ' Optional trace: when ArchivoXMLEnviado names a file, the request is serialized
               ' into it before the call, and a StreamWriter opened on a path replaces any
               ' existing content. A failure here is kept only in strArchivoXMLError and neither
               ' stops the service call nor changes the result.
               If Not ArchivoXMLEnviado = "" Then
                  Try
                     x = New XmlSerializer(GetType(g2AFIPTest.confirmarArriboRequestType))
                     writer = New StreamWriter(ArchivoXMLEnviado)

                     x.Serialize(writer, g2confirmarArriboRequestTypeTest)
                     writer.Close()
                  Catch ex1 As Exception
                     strArchivoXMLError = ex1.Message
                  End Try
               End If

               ' The SOAP call itself; a fault raises SoapException, which is handled at the end
               ' of this Try.
               g2confirmarArriboReplyTypeTest = g2CTGService_v30Test.confirmarArribo(g2confirmarArriboRequestTypeTest)
               ' Exit Try jumps past End Try without running the Catch blocks. A missing reply is
               ' therefore reported only as error 101 with the fixed message, and nothing below is
               ' parsed or written.
               If g2confirmarArriboReplyTypeTest Is Nothing Then
                  lresultado = False
                  iUltimoNumeroError = 101 'sin respuesta servicio WSFE
                  strUltimoMensajeError = "sin respuesta"
                  Exit Try
               End If

               ' The reply is written to ArchivoXMLRecibido only after the null check, so that
               ' file is not touched when the service returns nothing.
               If Not ArchivoXMLRecibido = "" Then
                  Try
                     x = New XmlSerializer(GetType(g2AFIPTest.operacionCTGReturnType))
                     writer = New StreamWriter(ArchivoXMLRecibido)

                     x.Serialize(writer, g2confirmarArriboReplyTypeTest)
                     writer.Close()
                  Catch ex1 As Exception
                     strArchivoXMLError = ex1.Message
                  End Try
               End If

               ' no hay fallas de concistencia en el proceso de autorizacion... se puede revisar las observaciones
               If g2confirmarArriboReplyTypeTest.datosResponse Is Nothing Then

               Else
                  ' Reached only when datosResponse is present; otherwise these fields keep the
                  ' zero and empty values set at the start. The carta de porte, the operation code
                  ' and the CTG pass through ToString, and the timestamp is copied as received.
                  g1lRespuestaCTGCartaPorte = g2confirmarArriboReplyTypeTest.datosResponse.cartaPorte.ToString
                  g1lRespuestaCTGCodigoOperacion = g2confirmarArriboReplyTypeTest.datosResponse.codigoOperacion.ToString
                  g1lRespuestaCTG = g2confirmarArriboReplyTypeTest.datosResponse.ctg.ToString()
                  g1strRespuestaCTGFecha = g2confirmarArriboReplyTypeTest.datosResponse.fechaHora

               End If

               ' The error count changes only when arrayErrores is present. Otherwise it stays 0
               ' from the reset, n becomes -1, and the one-element array from the start is left as
               ' is. With three errors the count is 3 and n is 2, so the array is resized to
               ' indexes 0 to 2 and each message goes into the descripcion of the matching slot.
               If g2confirmarArriboReplyTypeTest.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g2confirmarArriboReplyTypeTest.arrayErrores.Length
               n = g1iRespuestaCTGErrorItemCantidad - 1

               If n >= 0 Then
                  ReDim ag1RespuestaCTGErrores(n)
                  For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                     ag1RespuestaCTGErrores(i).descripcion = g2confirmarArriboReplyTypeTest.arrayErrores(i)
                  Next
               End If

            Catch wex As SoapException
               ' A SOAP fault keeps the service message and fault code in gstrErrorMensaje and
               ' gstrErrorCodigo, and it copies the message into strUltimoMensajeError.
               ' iUltimoNumeroError is not set here, so it stays 0 from the reset, unlike the 101
               ' and 7 paths.
               lresultado = False
               gstrErrorMensaje = wex.Message
               gstrErrorCodigo = wex.Code.ToString
               strUltimoMensajeError = wex.Message
            Catch ex As Exception
               ' Any other exception raised in this Try, including one while reading datosResponse
               ' or arrayErrores, is reported as internal error 7 with its message.
               strUltimoMensajeError = ex.Message
               iUltimoNumeroError = 7 'Z error interno
               lresultado = False
            End Try

         Else                 'Produccion
            ' Same steps as the homologation branch, using the g2AFIP production types and
            ' g2DireccionServicioURL. The two branches repeat the whole mapping, so a field added
            ' to one has to be added to the other as well.
            Try
               g2confirmarArriboRequestTypeProd = New g2AFIP.confirmarArriboRequestType
               g2datosConfirmarArriboTypeProd = New g2AFIP.datosConfirmarArriboType

               g2CTGService_v30Prod = New g2AFIP.CTGService_v30
               g2CTGService_v30Prod.Url = g2DireccionServicioURL

               If ProxyUserName = "" Then
               Else
                  g2CTGService_v30Prod.Proxy = proxydatos()
               End If

               ' g2authProd was created in the production branch of the auth block above, which
               ' the same Modo value selected.
               g2confirmarArriboRequestTypeProd.auth = g2authProd

               ' As in the test branch, a True g1CTGEstablecimientoNO leaves establecimiento out
               ' of the serialized request.
               g2datosConfirmarArriboTypeProd.establecimientoSpecified = Not g1CTGEstablecimientoNO

               g2datosConfirmarArriboTypeProd.cantKilosCartaPorte = g1CTGCantKilosCartaPore
               g2datosConfirmarArriboTypeProd.cartaPorte = g1CTGCartaPorte  ' XML Transporte
               g2datosConfirmarArriboTypeProd.ctg = g1CTG
               g2datosConfirmarArriboTypeProd.cuitTransportista = g1CTGCuitTrasnportista
               g2datosConfirmarArriboTypeProd.establecimiento = g1CTGEstablecimiento
               g2datosConfirmarArriboTypeProd.consumoPropio = gstrConsumoPropio
               g2datosConfirmarArriboTypeProd.cuitChofer = glCTGCUITChofer

               g2confirmarArriboRequestTypeProd.datosConfirmarArribo = g2datosConfirmarArriboTypeProd

               If Not ArchivoXMLEnviado = "" Then
                  Try
                     x = New XmlSerializer(GetType(g2AFIP.confirmarArriboRequestType))
                     writer = New StreamWriter(ArchivoXMLEnviado)

                     x.Serialize(writer, g2confirmarArriboRequestTypeProd)
                     writer.Close()
                  Catch ex1 As Exception
                     strArchivoXMLError = ex1.Message
                  End Try
               End If

               ' A Nothing reply leaves through Exit Try with error 101, skipping the trace file,
               ' the parsing and the Catch blocks.
               g2confirmarArriboReplyTypeProd = g2CTGService_v30Prod.confirmarArribo(g2confirmarArriboRequestTypeProd)
               If g2confirmarArriboReplyTypeProd Is Nothing Then
                  lresultado = False
                  iUltimoNumeroError = 101 'sin respuesta servicio WSFE
                  strUltimoMensajeError = "sin respuesta"
                  Exit Try
               End If

               If Not ArchivoXMLRecibido = "" Then
                  Try
                     x = New XmlSerializer(GetType(g2AFIP.operacionCTGReturnType))
                     writer = New StreamWriter(ArchivoXMLRecibido)

                     x.Serialize(writer, g2confirmarArriboReplyTypeProd)
                     writer.Close()
                  Catch ex1 As Exception
                     strArchivoXMLError = ex1.Message
                  End Try
               End If

               ' no hay fallas de concistencia en el proceso de autorizacion... se puede revisar las observaciones
               If g2confirmarArriboReplyTypeProd.datosResponse Is Nothing Then

               Else
                  g1lRespuestaCTGCartaPorte = g2confirmarArriboReplyTypeProd.datosResponse.cartaPorte.ToString
                  g1lRespuestaCTGCodigoOperacion = g2confirmarArriboReplyTypeProd.datosResponse.codigoOperacion.ToString
                  g1lRespuestaCTG = g2confirmarArriboReplyTypeProd.datosResponse.ctg.ToString()
                  g1strRespuestaCTGFecha = g2confirmarArriboReplyTypeProd.datosResponse.fechaHora

               End If

               ' The same count and copy rules as in the test branch apply: no arrayErrores leaves
               ' a count of 0 and the single reset slot.
               If g2confirmarArriboReplyTypeProd.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g2confirmarArriboReplyTypeProd.arrayErrores.Length
               n = g1iRespuestaCTGErrorItemCantidad - 1

               If n >= 0 Then
                  ReDim ag1RespuestaCTGErrores(n)
                  For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                     ag1RespuestaCTGErrores(i).descripcion = g2confirmarArriboReplyTypeProd.arrayErrores(i)
                  Next
               End If

            Catch wex As SoapException
               ' The SOAP fault path leaves iUltimoNumeroError at 0; the message and code are in
               ' gstrErrorMensaje and gstrErrorCodigo.
               lresultado = False
               gstrErrorMensaje = wex.Message
               gstrErrorCodigo = wex.Code.ToString
               strUltimoMensajeError = wex.Message
            Catch ex As Exception
               strUltimoMensajeError = ex.Message
               iUltimoNumeroError = 7 'Z error interno
               lresultado = False
            End Try

         End If
      End If

      ' Runs on every path because the function has no early Return, so g1ccNoEspecificar is
      ' cleared after each confirmation, whether it succeeded or failed.
      g1ccNoEspecificar = Nothing
      Return lresultado

   End Function
   '********************************************************************************************************************************************************
   '
   Friend Function g4ConfirmarArribo() As Boolean  ' wsaa 2 transporte
      ' Same flow as g2ConfirmarArribo against the v4.0 service, with the same field mapping and
      ' error codes 55, 101 and 7. Its homologation types come from WSAFIPFEC.G4Test and its
      ' production types from WSAFIPFE.g4AFIP. The endpoints are g4DireccionServicioTestURL and
      ' g4DireccionServicioURL.
      Dim lresultado As Boolean
      Dim g4authTest As WSAFIPFEC.G4Test.authType
      Dim g4confirmarArriboRequestTypeTest As WSAFIPFEC.G4Test.confirmarArriboRequestType
      Dim g4datosConfirmarArriboTypeTest As WSAFIPFEC.G4Test.datosConfirmarArriboType

      Dim g4confirmarArriboReplyTypeTest As WSAFIPFEC.G4Test.operacionCTGReturnType
      Dim g4CTGService_v40Test As WSAFIPFEC.G4Test.CTGService_v40

      Dim g4authProd As WSAFIPFE.g4AFIP.authType
      Dim g4confirmarArriboRequestTypeProd As WSAFIPFE.g4AFIP.confirmarArriboRequestType
      Dim g4datosConfirmarArriboTypeProd As WSAFIPFE.g4AFIP.datosConfirmarArriboType

      Dim g4confirmarArriboReplyTypeProd As WSAFIPFE.g4AFIP.operacionCTGReturnType
      Dim g4CTGService_v40Prod As WSAFIPFE.g4AFIP.CTGService_v40


      Dim i As Integer
      Dim n As Integer

      Dim x As XmlSerializer
      Dim writer As StreamWriter


      ' Same reset as in the v3.0 function, so either function leaves the shared response fields
      ' and error arrays in the same starting state before calling the service.
      lresultado = True
      strUltimoMensajeError = ""
      iUltimoNumeroError = 0

      g1lRespuestaCTGCartaPorte = 0
      g1lRespuestaCTGCodigoOperacion = 0
      g1strRespuestaCTGFecha = ""
      g1lRespuestaCTG = 0
      g1strRespuestaCTGFechaEmision = ""
      g1strRespuestaCTGVigenciaDesde = ""
      g1strRespuestaCTGVigenciaHasta = ""
      g1iRespuestaCTGControlItemCantidad = 0

      g1iRespuestaCTGErrorItemCantidad = 0
      ' Both arrays go back to a single slot with upper bound 0; only the errors array may be
      ' resized later in this function.
      ReDim ag1RespuestaCTGControles(0)

      g1iRespuestaCTGErrorItemCantidad = 0
      ReDim ag1RespuestaCTGErrores(0)

      '****************************************************************************************************************************************
      '' define autenticacion del servicio de factura electroica
      '****************************************************************************************************************************************
      If Modo = modoFiscal.Test Then     'Homologacion
         g4authTest = New WSAFIPFEC.G4Test.authType
         Try
            g4authTest.cuitRepresentado = g1CTGCuitRepresentado
            g4authTest.token = gtoken
            g4authTest.sign = gsign
         Catch ex1 As Exception
            ' Credential setup failure keeps the code 55 and skips the service call entirely.
            iUltimoNumeroError = 55 'g2TokenInvalido
            strUltimoMensajeError = ex1.Message
            lresultado = False
         End Try
      Else               'Produccion
         g4authProd = New WSAFIPFE.g4AFIP.authType
         Try
            g4authProd.cuitRepresentado = g1CTGCuitRepresentado
            g4authProd.token = gtoken
            g4authProd.sign = gsign
         Catch ex2 As Exception
            iUltimoNumeroError = 55 'g2TokenInvalido
            strUltimoMensajeError = ex2.Message
            lresultado = False
         End Try
      End If
      '****************************************************************************************************************************************
      '' invoca al servicio de autorizacion
      '****************************************************************************************************************************************
      If lresultado Then

         If Modo = modoFiscal.Test Then   'Homologacion
            Try
               g4confirmarArriboRequestTypeTest = New WSAFIPFEC.G4Test.confirmarArriboRequestType
               g4datosConfirmarArriboTypeTest = New WSAFIPFEC.G4Test.datosConfirmarArriboType

               g4CTGService_v40Test = New WSAFIPFEC.G4Test.CTGService_v40
               ' Each call creates a new v4.0 client and points it at g4DireccionServicioTestURL.
               g4CTGService_v40Test.Url = g4DireccionServicioTestURL

               If ProxyUserName = "" Then
               Else
                  g4CTGService_v40Test.Proxy = proxydatos()
               End If

               g4confirmarArriboRequestTypeTest.auth = g4authTest

               ' A True g1CTGEstablecimientoNO omits establecimiento from the serialized request.
               g4datosConfirmarArriboTypeTest.establecimientoSpecified = Not g1CTGEstablecimientoNO

               g4datosConfirmarArriboTypeTest.cantKilosCartaPorte = g1CTGCantKilosCartaPore
               g4datosConfirmarArriboTypeTest.cartaPorte = g1CTGCartaPorte  ' XML Transporte
               g4datosConfirmarArriboTypeTest.ctg = g1CTG
               g4datosConfirmarArriboTypeTest.cuitTransportista = g1CTGCuitTrasnportista
               g4datosConfirmarArriboTypeTest.establecimiento = g1CTGEstablecimiento
               g4datosConfirmarArriboTypeTest.consumoPropio = gstrConsumoPropio
               g4datosConfirmarArriboTypeTest.cuitChofer = glCTGCUITChofer

               g4confirmarArriboRequestTypeTest.datosConfirmarArribo = g4datosConfirmarArriboTypeTest

               ' The request trace is optional, and a failed write only sets strArchivoXMLError.
               If Not ArchivoXMLEnviado = "" Then
                  Try
                     x = New XmlSerializer(GetType(WSAFIPFEC.G4Test.confirmarArriboRequestType))
                     writer = New StreamWriter(ArchivoXMLEnviado)

                     x.Serialize(writer, g4confirmarArriboRequestTypeTest)
                     writer.Close()
                  Catch ex1 As Exception
                     strArchivoXMLError = ex1.Message
                  End Try
               End If

               ' A Nothing reply gives error 101, and Exit Try skips the parsing and the Catch
               ' blocks.
               g4confirmarArriboReplyTypeTest = g4CTGService_v40Test.confirmarArribo(g4confirmarArriboRequestTypeTest)
               If g4confirmarArriboReplyTypeTest Is Nothing Then
                  lresultado = False
                  iUltimoNumeroError = 101 'sin respuesta servicio WSFE
                  strUltimoMensajeError = "sin respuesta"
                  Exit Try
               End If

               If Not ArchivoXMLRecibido = "" Then
                  Try
                     x = New XmlSerializer(GetType(WSAFIPFEC.G4Test.operacionCTGReturnType))
                     writer = New StreamWriter(ArchivoXMLRecibido)

                     x.Serialize(writer, g4confirmarArriboReplyTypeTest)
                     writer.Close()
                  Catch ex1 As Exception
                     strArchivoXMLError = ex1.Message
                  End Try
               End If

               ' no hay fallas de concistencia en el proceso de autorizacion... se puede revisar las observaciones
               If g4confirmarArriboReplyTypeTest.datosResponse Is Nothing Then

               Else
                  ' These fields are set only when datosResponse is present; otherwise they keep
                  ' the reset values.
                  g1lRespuestaCTGCartaPorte = g4confirmarArriboReplyTypeTest.datosResponse.cartaPorte.ToString
                  g1lRespuestaCTGCodigoOperacion = g4confirmarArriboReplyTypeTest.datosResponse.codigoOperacion.ToString
                  g1lRespuestaCTG = g4confirmarArriboReplyTypeTest.datosResponse.ctg.ToString()
                  g1strRespuestaCTGFecha = g4confirmarArriboReplyTypeTest.datosResponse.fechaHora

               End If

               ' Error messages are copied one per slot. With no arrayErrores the count stays 0
               ' and the array keeps its single empty element.
               If g4confirmarArriboReplyTypeTest.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g4confirmarArriboReplyTypeTest.arrayErrores.Length
               n = g1iRespuestaCTGErrorItemCantidad - 1

               If n >= 0 Then
                  ReDim ag1RespuestaCTGErrores(n)
                  For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                     ag1RespuestaCTGErrores(i).descripcion = g4confirmarArriboReplyTypeTest.arrayErrores(i)
                  Next
               End If

            Catch wex As SoapException
               ' SOAP faults fill gstrErrorMensaje and gstrErrorCodigo and leave
               ' iUltimoNumeroError at 0.
               lresultado = False
               gstrErrorMensaje = wex.Message
               gstrErrorCodigo = wex.Code.ToString
               strUltimoMensajeError = wex.Message
            Catch ex As Exception
               ' Any non-SOAP exception becomes internal error 7.
               strUltimoMensajeError = ex.Message
               iUltimoNumeroError = 7 'Z error interno
               lresultado = False
            End Try

         Else                 'Produccion
            ' Production branch using the g4AFIP types and g4DireccionServicioURL. It mirrors the
            ' homologation branch step for step, so both must change together.
            Try
               g4confirmarArriboRequestTypeProd = New g4AFIP.confirmarArriboRequestType
               g4datosConfirmarArriboTypeProd = New g4AFIP.datosConfirmarArriboType

               g4CTGService_v40Prod = New g4AFIP.CTGService_v40
               g4CTGService_v40Prod.Url = g4DireccionServicioURL

               If ProxyUserName = "" Then
               Else
                  g4CTGService_v40Prod.Proxy = proxydatos()
               End If

               ' g4authProd exists only because the same Modo value took the production path in
               ' the auth block.
               g4confirmarArriboRequestTypeProd.auth = g4authProd

               g4datosConfirmarArriboTypeProd.establecimientoSpecified = Not g1CTGEstablecimientoNO

               g4datosConfirmarArriboTypeProd.cantKilosCartaPorte = g1CTGCantKilosCartaPore
               g4datosConfirmarArriboTypeProd.cartaPorte = g1CTGCartaPorte  ' XML Transporte
               g4datosConfirmarArriboTypeProd.ctg = g1CTG
               g4datosConfirmarArriboTypeProd.cuitTransportista = g1CTGCuitTrasnportista
               g4datosConfirmarArriboTypeProd.establecimiento = g1CTGEstablecimiento
               g4datosConfirmarArriboTypeProd.consumoPropio = gstrConsumoPropio
               g4datosConfirmarArriboTypeProd.cuitChofer = glCTGCUITChofer

               g4confirmarArriboRequestTypeProd.datosConfirmarArribo = g4datosConfirmarArriboTypeProd

               If Not ArchivoXMLEnviado = "" Then
                  Try
                     x = New XmlSerializer(GetType(g4AFIP.confirmarArriboRequestType))
                     writer = New StreamWriter(ArchivoXMLEnviado)

                     x.Serialize(writer, g4confirmarArriboRequestTypeProd)
                     writer.Close()
                  Catch ex1 As Exception
                     strArchivoXMLError = ex1.Message
                  End Try
               End If

               ' A Nothing reply again means error 101, with parsing skipped by Exit Try.
               g4confirmarArriboReplyTypeProd = g4CTGService_v40Prod.confirmarArribo(g4confirmarArriboRequestTypeProd)
               If g4confirmarArriboReplyTypeProd Is Nothing Then
                  lresultado = False
                  iUltimoNumeroError = 101 'sin respuesta servicio WSFE
                  strUltimoMensajeError = "sin respuesta"
                  Exit Try
               End If

               If Not ArchivoXMLRecibido = "" Then
                  Try
                     x = New XmlSerializer(GetType(g4AFIP.operacionCTGReturnType))
                     writer = New StreamWriter(ArchivoXMLRecibido)

                     x.Serialize(writer, g4confirmarArriboReplyTypeProd)
                     writer.Close()
                  Catch ex1 As Exception
                     strArchivoXMLError = ex1.Message
                  End Try
               End If

               ' no hay fallas de concistencia en el proceso de autorizacion... se puede revisar las observaciones
               If g4confirmarArriboReplyTypeProd.datosResponse Is Nothing Then

               Else
                  g1lRespuestaCTGCartaPorte = g4confirmarArriboReplyTypeProd.datosResponse.cartaPorte.ToString
                  g1lRespuestaCTGCodigoOperacion = g4confirmarArriboReplyTypeProd.datosResponse.codigoOperacion.ToString
                  g1lRespuestaCTG = g4confirmarArriboReplyTypeProd.datosResponse.ctg.ToString()
                  g1strRespuestaCTGFecha = g4confirmarArriboReplyTypeProd.datosResponse.fechaHora

               End If

               ' Same counting rule: the count changes only when arrayErrores is present, and n =
               ' count - 1 sets the new upper bound.
               If g4confirmarArriboReplyTypeProd.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g4confirmarArriboReplyTypeProd.arrayErrores.Length
               n = g1iRespuestaCTGErrorItemCantidad - 1

               If n >= 0 Then
                  ReDim ag1RespuestaCTGErrores(n)
                  For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                     ag1RespuestaCTGErrores(i).descripcion = g4confirmarArriboReplyTypeProd.arrayErrores(i)
                  Next
               End If

            Catch wex As SoapException
               ' The SOAP fault details go to gstrErrorMensaje and gstrErrorCodigo, as in the
               ' other branches.
               lresultado = False
               gstrErrorMensaje = wex.Message
               gstrErrorCodigo = wex.Code.ToString
               strUltimoMensajeError = wex.Message
            Catch ex As Exception
               strUltimoMensajeError = ex.Message
               iUltimoNumeroError = 7 'Z error interno
               lresultado = False
            End Try

         End If
      End If
      ' Cleared on every exit path of this function before the result is returned.
      g1ccNoEspecificar = Nothing
      Return lresultado

   End Function

#End Region


End Class
