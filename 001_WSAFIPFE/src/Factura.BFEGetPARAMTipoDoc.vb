' Downloads reference tables from the electronic-invoice web service: IVA types, document types,
' receiver IVA conditions for a given class, and units of measure. Each table is copied into an
' array field of this Factura instance, with a count field beside it. Every method follows the
' same path. It needs a valid ticket (BTicketValido) and builds an auth request from cuit, btoken
' and bsign. Modo picks the test or production proxy, and for document types and units bVersion
' picks between two proxy families. The service's error code and message go to
' iberrcode/strberrmsg, and local failures go to iUltimoNumeroError/strUltimoMensajeError.
Imports System.ServiceModel
Imports System.Xml.XPath
Imports WSAFIPFE.WSFEX
Imports ProcesadorXML
Imports ClassTA
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.Web.UI.WebControls
Imports com.afip
Imports MySql.Data.MySqlClient
Imports WSAFIPFE.bAFIP1

Partial Public Class Factura

    ''' <summary>
    ''' Loads the IVA type table into abTipoIva and ibTipoIvaItemCantidad, always through the
    ''' bAFIPTest1/bAFIP1 proxies. It returns True only when the ticket is valid, the auth request
    ''' builds, the call completes without an exception and the service reports error code 0.
    ''' </summary>
    Friend Function BFEGetPARAM_TipoIva1() As Boolean
        ' SUB basada en VB del ejemplo en C#

        BFEGetPARAM_TipoIva1 = True
        ' The item cursor goes back to 0 so that later index-based reads start at the first entry
        ' of a freshly loaded table.
        IndiceItem = 0
        Dim i As Integer
        Dim ItemCantidad As Integer = 0
        i = 0
        ' The count is zeroed before any check. On every False path it stays 0, but abTipoIva is
        ' not resized there and keeps whatever an earlier call left in it.
        ibTipoIvaItemCantidad = 0

        ' Without a valid access ticket no request is attempted, and the method falls through to
        ' the final Else.
        If BTicketValido Then
            If Modo = modoFiscal.Test Then ' homologaciOn
                ' Homologation mode uses the bAFIPTest1 proxy types; production, further down,
                ' uses bAFIP1.
                Dim bAuthRequest As New bAFIPTest1.ClsBFEAuthRequest
                Try
                    ' CLng throws if cuit cannot be converted to a Long, for example if it holds
                    ' letters or is too large. The Catch records error 56 and returns before any
                    ' network call.
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try

                ' The only earlier failure path returns directly, so the result is still True here
                ' and the service call always runs.
                If BFEGetPARAM_TipoIva1 Then
                    Try
                        Dim Service As New bAFIPTest1.Service
                        ' A proxy is assigned only when ProxyUserName is non-empty; otherwise the
                        ' service object keeps its default connection settings.
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        ' In test mode Service.Url is never set, so the call goes to whatever
                        ' address the test proxy class carries by default.
                        Dim BFEResponse_Tipo_IVA As bAFIPTest1.BFEResponse_Tipo_IVA = Service.BFEGetPARAM_Tipo_IVA(bAuthRequest)

                        ' The service's own error code and message are kept on the instance so
                        ' callers can inspect them after a False result. They stay set even when
                        ' the code is 0.
                        iberrcode = BFEResponse_Tipo_IVA.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_IVA.BFEErr.ErrMsg


                        iberrcode = BFEResponse_Tipo_IVA.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_IVA.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ' The array is sized from the response. If the service returns 3
                            ' entries, the count becomes 3 and ReDim abTipoIva(2) gives indices 0
                            ' to 2. With 0 entries, ReDim to -1 yields an empty array.
                            ibTipoIvaItemCantidad = BFEResponse_Tipo_IVA.BFEResultGet.Length
                            ItemCantidad = ibTipoIvaItemCantidad
                            ReDim abTipoIva(ItemCantidad - 1)
                            ' For each index, copies the id, description and the validity-from and
                            ' validity-to values from the response into abTipoIva.
                            For i = 0 To bTipoIvaItemCantidad - 1
                                abTipoIva(i).id = BFEResponse_Tipo_IVA.BFEResultGet(i).IVA_Id
                                abTipoIva(i).ds = BFEResponse_Tipo_IVA.BFEResultGet(i).IVA_Ds
                                abTipoIva(i).Vig_Desde = BFEResponse_Tipo_IVA.BFEResultGet(i).IVA_vig_desde
                                abTipoIva(i).Vig_hasta = BFEResponse_Tipo_IVA.BFEResultGet(i).IVA_vig_hasta
                            Next
                        Else
                            ' A nonzero service error code makes the method fail, with iberrcode
                            ' and strberrmsg holding the reason and the count left at 0.
                            BFEGetPARAM_TipoIva1 = False
                        End If
                    Catch ex As Exception
                        ' Any exception in the call or the copy, including a missing BFEResultGet
                        ' or BFEErr in the response, is recorded as error 518 with its message.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        BFEGetPARAM_TipoIva1 = False
                    End Try
                End If
            Else ' produccion
                ' The production branch repeats the test logic with bAFIP1 types. Again, a cuit
                ' that cannot be converted gives error 56 and an immediate return.
                Dim bAuthRequest As New bAFIP1.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try

                If BFEGetPARAM_TipoIva1 Then
                    Try
                        Dim Service As New bAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        ' Only production points the service at a configured endpoint,
                        ' bDireccionServicioURL1, which is the address variable shared by all the
                        ' "1" proxy calls here.
                        Service.Url = bDireccionServicioURL1
                        Dim BFEResponse_Tipo_IVA As bAFIP1.BFEResponse_Tipo_IVA = Service.BFEGetPARAM_Tipo_IVA(bAuthRequest)

                        iberrcode = BFEResponse_Tipo_IVA.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_IVA.BFEErr.ErrMsg


                        iberrcode = BFEResponse_Tipo_IVA.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_IVA.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibTipoIvaItemCantidad = BFEResponse_Tipo_IVA.BFEResultGet.Length
                            ItemCantidad = ibTipoIvaItemCantidad
                            ReDim abTipoIva(ItemCantidad - 1)
                            For i = 0 To bTipoIvaItemCantidad - 1
                                abTipoIva(i).id = BFEResponse_Tipo_IVA.BFEResultGet(i).IVA_Id
                                abTipoIva(i).ds = BFEResponse_Tipo_IVA.BFEResultGet(i).IVA_Ds
                                abTipoIva(i).Vig_Desde = BFEResponse_Tipo_IVA.BFEResultGet(i).IVA_vig_desde
                                abTipoIva(i).Vig_hasta = BFEResponse_Tipo_IVA.BFEResultGet(i).IVA_vig_hasta
                            Next
                        Else
                            BFEGetPARAM_TipoIva1 = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        BFEGetPARAM_TipoIva1 = False
                    End Try
                End If
            End If
        Else
            ' With no valid ticket the result is False but neither error number nor message is
            ' updated, so those fields may still describe an older failure.
            BFEGetPARAM_TipoIva1 = False
        End If

    End Function

    ''' <summary>
    ''' Public entry point for the document type table. When bVersion is 1 it hands off entirely to
    ''' BFEGetPARAM_TipoDoc1; otherwise it uses the bAFIPTest/bAFIP proxies and fills aBTipoDoc and
    ''' ibTipoDocItemCantidad.
    ''' </summary>
    Public Function BFEGetPARAM_TipoDoc() As Boolean
        '  SUB basada VB que hace de Ejemplo en C#

        If bVersion = 1 Then
            ' The version-1 path returns that method's result directly, so none of the setup below
            ' runs in that case.
            Return BFEGetPARAM_TipoDoc1()
        End If
        BFEGetPARAM_TipoDoc = True
        IndiceItem = 0
        Dim i As Integer
        Dim ItemCantidad As Integer = 0
        i = 0
        ' The count is reset up front, so a failed call leaves ibTipoDocItemCantidad at 0 even
        ' though aBTipoDoc may still hold earlier entries.
        ibTipoDocItemCantidad = 0
        If BTicketValido Then
            If Modo = modoFiscal.Test Then ' homologaciOn
                ' Unlike the "1" methods, this path uses the bAFIPTest namespace in homologation
                ' mode.
                Dim bAuthRequest As New bAFIPTest.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    ' A cuit that CLng rejects stops the method here with error 56, before a
                    ' Service object is created.
                    Return False
                End Try
                If BFEGetPARAM_TipoDoc Then
                    Try
                        Dim Service As New bAFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        ' The test service is called without setting Url, so it targets the
                        ' default address of the bAFIPTest proxy.
                        Dim BFEResponse_Tipo_doc As bAFIPTest.BFEResponse_Tipo_doc = Service.BFEGetPARAM_Tipo_doc(bAuthRequest)

                        iberrcode = BFEResponse_Tipo_doc.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_doc.BFEErr.ErrMsg


                        iberrcode = BFEResponse_Tipo_doc.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_doc.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibTipoDocItemCantidad = BFEResponse_Tipo_doc.BFEResultGet.Length
                            ItemCantidad = ibTipoDocItemCantidad
                            ' ReDim discards the old contents and sizes the array from the reply.
                            ' Two returned document types give aBTipoDoc(1), that is, indices 0
                            ' and 1.
                            ReDim aBTipoDoc(ItemCantidad - 1)
                            For i = 0 To bTipoDocItemCantidad - 1
                                aBTipoDoc(i).id = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_Id
                                aBTipoDoc(i).ds = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_Ds
                                aBTipoDoc(i).Vig_Desde = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_vig_desde
                                aBTipoDoc(i).Vig_hasta = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_vig_hasta
                            Next
                        Else
                            ' The service answered but reported an error; the code and text remain
                            ' in iberrcode/strberrmsg for the caller.
                            BFEGetPARAM_TipoDoc = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        ' Transport failures, SOAP faults and null parts of the reply all end up
                        ' here as error 518.
                        iUltimoNumeroError = 518
                        BFEGetPARAM_TipoDoc = False
                    End Try
                End If
            Else ' produccion
                ' Production uses the bAFIP proxy and, below, the bDireccionServicioURL address
                ' rather than the "1" variants.
                Dim bAuthRequest As New bAFIP.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try

                If BFEGetPARAM_TipoDoc Then
                    Try
                        Dim Service As New bAFIP.Service()
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        ' The endpoint for the non-"1" production proxy comes from
                        ' bDireccionServicioURL; changing it affects BFEGetPARAM_UMed as well.
                        Service.Url = bDireccionServicioURL
                        Dim BFEResponse_Tipo_doc As bAFIP.BFEResponse_Tipo_doc = Service.BFEGetPARAM_Tipo_doc(bAuthRequest)

                        iberrcode = BFEResponse_Tipo_doc.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_doc.BFEErr.ErrMsg


                        iberrcode = BFEResponse_Tipo_doc.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_doc.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibTipoDocItemCantidad = BFEResponse_Tipo_doc.BFEResultGet.Length
                            ItemCantidad = ibTipoDocItemCantidad
                            ReDim aBTipoDoc(ItemCantidad - 1)
                            For i = 0 To bTipoDocItemCantidad - 1
                                aBTipoDoc(i).id = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_Id
                                aBTipoDoc(i).ds = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_Ds
                                aBTipoDoc(i).Vig_Desde = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_vig_desde
                                aBTipoDoc(i).Vig_hasta = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_vig_hasta
                            Next
                        Else
                            BFEGetPARAM_TipoDoc = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        BFEGetPARAM_TipoDoc = False
                    End Try
                End If
            End If
        Else
            ' No ticket means no request; the last error fields are not touched.
            BFEGetPARAM_TipoDoc = False
        End If

    End Function

    ''' <summary>
    ''' Version-1 variant of the document type download, reached from BFEGetPARAM_TipoDoc when
    ''' bVersion is 1. It targets bAFIPTest1/bAFIP1 but writes the same aBTipoDoc array and
    ''' ibTipoDocItemCantidad count, so callers read the result the same way whichever version ran.
    ''' </summary>
    Friend Function BFEGetPARAM_TipoDoc1() As Boolean
        '  SUB basada VB que hace de Ejemplo en C#


        BFEGetPARAM_TipoDoc1 = True
        IndiceItem = 0
        Dim i As Integer
        Dim ItemCantidad As Integer = 0
        i = 0
        ibTipoDocItemCantidad = 0
        If BTicketValido Then
            If Modo = modoFiscal.Test Then ' homologaciOn
                ' Test mode here relies on the bAFIPTest1 proxy's default URL, as in
                ' BFEGetPARAM_TipoIva1.
                Dim bAuthRequest As New bAFIPTest1.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try
                If BFEGetPARAM_TipoDoc1 Then
                    Try
                        Dim Service As New bAFIPTest1.Service
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        Dim BFEResponse_Tipo_doc As bAFIPTest1.BFEResponse_Tipo_doc = Service.BFEGetPARAM_Tipo_doc(bAuthRequest)

                        iberrcode = BFEResponse_Tipo_doc.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_doc.BFEErr.ErrMsg


                        iberrcode = BFEResponse_Tipo_doc.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_doc.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibTipoDocItemCantidad = BFEResponse_Tipo_doc.BFEResultGet.Length
                            ItemCantidad = ibTipoDocItemCantidad
                            ' The array is rebuilt from the response length, so entries from any
                            ' earlier load are dropped.
                            ReDim aBTipoDoc(ItemCantidad - 1)
                            For i = 0 To bTipoDocItemCantidad - 1
                                aBTipoDoc(i).id = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_Id
                                aBTipoDoc(i).ds = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_Ds
                                aBTipoDoc(i).Vig_Desde = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_vig_desde
                                aBTipoDoc(i).Vig_hasta = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_vig_hasta
                            Next
                        Else
                            BFEGetPARAM_TipoDoc1 = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        ' Errors raised during the call or the copy loop become error 518 and a
                        ' False result.
                        BFEGetPARAM_TipoDoc1 = False
                    End Try
                End If
            Else ' produccion
                Dim bAuthRequest As New bAFIP1.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try

                If BFEGetPARAM_TipoDoc1 Then
                    Try
                        Dim Service As New bAFIP1.Service()
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        ' Production sends to bDireccionServicioURL1, the same endpoint used by
                        ' the IVA type and IVA condition methods.
                        Service.Url = bDireccionServicioURL1
                        Dim BFEResponse_Tipo_doc As bAFIP1.BFEResponse_Tipo_doc = Service.BFEGetPARAM_Tipo_doc(bAuthRequest)

                        iberrcode = BFEResponse_Tipo_doc.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_doc.BFEErr.ErrMsg


                        iberrcode = BFEResponse_Tipo_doc.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Tipo_doc.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibTipoDocItemCantidad = BFEResponse_Tipo_doc.BFEResultGet.Length
                            ItemCantidad = ibTipoDocItemCantidad
                            ReDim aBTipoDoc(ItemCantidad - 1)
                            For i = 0 To bTipoDocItemCantidad - 1
                                aBTipoDoc(i).id = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_Id
                                aBTipoDoc(i).ds = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_Ds
                                aBTipoDoc(i).Vig_Desde = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_vig_desde
                                aBTipoDoc(i).Vig_hasta = BFEResponse_Tipo_doc.BFEResultGet(i).Doc_vig_hasta
                            Next
                        Else
                            BFEGetPARAM_TipoDoc1 = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        BFEGetPARAM_TipoDoc1 = False
                    End Try
                End If
            End If
        Else
            ' Fails quietly when there is no valid ticket: no error number is set.
            BFEGetPARAM_TipoDoc1 = False
        End If
    End Function

    ''' <summary>
    ''' Loads the receiver IVA condition list for the invoice class in cclase, always through the
    ''' bAFIPTest1/bAFIP1 proxies. Results go into aBTipoDoc and ibTipoDocItemCantidad, the same
    ''' fields the document type methods use, so a call here replaces any loaded document type table
    ''' and the reverse.
    ''' </summary>
    Public Function BFEGetPARAMCondicionIva(ByVal cclase As String) As Boolean
        ' pasar "A" "B" o "C"

        BFEGetPARAMCondicionIva = True
        IndiceItem = 0
        Dim i As Integer
        Dim ItemCantidad As Integer = 0
        i = 0
        ' This resets the document-type count, because the condition list reuses that counter.
        ibTipoDocItemCantidad = 0
        If BTicketValido Then
            If Modo = modoFiscal.Test Then ' homologaciOn
                Dim bAuthRequest As New bAFIPTest1.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    ' An unconvertible cuit returns False with error 56, before cclase is ever
                    ' sent.
                    Return False
                End Try
                ' Always True at this point, because the only earlier failure returned directly.
                If BFEGetPARAMCondicionIva Then
                    Try
                        Dim Service As New bAFIPTest1.Service
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        ' cclase is passed to the service unchanged; this method does not check
                        ' it.
                        Dim BFEResponse_CondicionIvaReceptor As bAFIPTest1.BFEResponse_CondicionIvaReceptor = Service.BFEGetPARAM_CondicionIvaReceptor(bAuthRequest, cclase)

                        iberrcode = BFEResponse_CondicionIvaReceptor.BFEErr.ErrCode
                        strberrmsg = BFEResponse_CondicionIvaReceptor.BFEErr.ErrMsg


                        iberrcode = BFEResponse_CondicionIvaReceptor.BFEErr.ErrCode
                        strberrmsg = BFEResponse_CondicionIvaReceptor.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibTipoDocItemCantidad = BFEResponse_CondicionIvaReceptor.BFEResultGet.Length
                            ItemCantidad = ibTipoDocItemCantidad
                            ' ReDim replaces aBTipoDoc with a new array the size of the reply,
                            ' discarding any document types loaded earlier.
                            ReDim aBTipoDoc(ItemCantidad - 1)
                            For i = 0 To bTipoDocItemCantidad - 1
                                aBTipoDoc(i).id = BFEResponse_CondicionIvaReceptor.BFEResultGet(i).Id
                                aBTipoDoc(i).ds = BFEResponse_CondicionIvaReceptor.BFEResultGet(i).Desc
                                ' Here orden receives the response's Cmp_Clase value, and only id,
                                ' ds and orden are written; Vig_Desde and Vig_hasta are not filled
                                ' by this method.
                                aBTipoDoc(i).orden = BFEResponse_CondicionIvaReceptor.BFEResultGet(i).Cmp_Clase
                            Next
                        Else
                            ' A nonzero service code gives False, with the count left at 0 and the
                            ' message in strberrmsg.
                            BFEGetPARAMCondicionIva = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        BFEGetPARAMCondicionIva = False
                    End Try
                End If
            Else ' produccion
                ' Production path, identical apart from the bAFIP1 types and the explicit
                ' endpoint.
                Dim bAuthRequest As New bAFIP1.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try

                If BFEGetPARAMCondicionIva Then
                    Try
                        Dim Service As New bAFIP1.Service()
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        ' The production call goes to bDireccionServicioURL1 and again passes
                        ' cclase.
                        Service.Url = bDireccionServicioURL1
                        Dim BFEResponse_CondicionIvaReceptor As bAFIP1.BFEResponse_CondicionIvaReceptor = Service.BFEGetPARAM_CondicionIvaReceptor(bAuthRequest, cclase)

                        iberrcode = BFEResponse_CondicionIvaReceptor.BFEErr.ErrCode
                        strberrmsg = BFEResponse_CondicionIvaReceptor.BFEErr.ErrMsg


                        iberrcode = BFEResponse_CondicionIvaReceptor.BFEErr.ErrCode
                        strberrmsg = BFEResponse_CondicionIvaReceptor.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibTipoDocItemCantidad = BFEResponse_CondicionIvaReceptor.BFEResultGet.Length
                            ItemCantidad = ibTipoDocItemCantidad
                            ReDim aBTipoDoc(ItemCantidad - 1)
                            For i = 0 To bTipoDocItemCantidad - 1
                                aBTipoDoc(i).id = BFEResponse_CondicionIvaReceptor.BFEResultGet(i).Id
                                aBTipoDoc(i).ds = BFEResponse_CondicionIvaReceptor.BFEResultGet(i).Desc
                                ' Same mapping as the test branch: Cmp_Clase is stored in orden.
                                aBTipoDoc(i).orden = BFEResponse_CondicionIvaReceptor.BFEResultGet(i).Cmp_Clase
                            Next
                        Else
                            BFEGetPARAMCondicionIva = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        BFEGetPARAMCondicionIva = False
                    End Try
                End If
            End If
        Else
            ' Without a ticket the method returns False and the shared aBTipoDoc contents stay as
            ' they were.
            BFEGetPARAMCondicionIva = False
        End If
    End Function

    ''' <summary>
    ''' Public entry point for the unit-of-measure table. When bVersion is 1 it defers to
    ''' BFEGetPARAM_UMed1; otherwise it calls the bAFIPTest/bAFIP proxies and fills aBUMed and
    ''' ibUMedItemCantidad.
    ''' </summary>
    Public Function BFEGetPARAM_UMed() As Boolean
        '  SUB basada VB que hace de Ejemplo en C#

        If bVersion = 1 Then
            ' Returns the version-1 method's result directly, without the local setup below.
            Return BFEGetPARAM_UMed1()
        End If
        BFEGetPARAM_UMed = True
        IndiceItem = 0
        Dim i As Integer
        Dim ItemCantidad As Integer = 0
        i = 0
        ' The count drops to 0 before the request, so a failure reports zero units while aBUMed
        ' keeps its previous contents.
        ibUMedItemCantidad = 0
        If BTicketValido Then
            If Modo = modoFiscal.Test Then ' homologaciOn
                Dim bAuthRequest As New bAFIPTest.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    ' Error 56 marks a cuit that could not be converted to Long; no request is
                    ' sent.
                    Return False
                End Try
                If BFEGetPARAM_UMed Then
                    Try
                        Dim Service As New bAFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If

                        ' The homologation request uses the default address of the bAFIPTest
                        ' proxy, since Url is not assigned.
                        Dim BFEResponse_Umed As bAFIPTest.BFEResponse_Umed = Service.BFEGetPARAM_UMed(bAuthRequest)

                        iberrcode = BFEResponse_Umed.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Umed.BFEErr.ErrMsg


                        iberrcode = BFEResponse_Umed.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Umed.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibUMedItemCantidad = BFEResponse_Umed.BFEResultGet.Length
                            ItemCantidad = ibUMedItemCantidad
                            ' Sized from the reply: five units returned give aBUMed(4), indices 0
                            ' to 4.
                            ReDim aBUMed(ItemCantidad - 1)
                            ' For each index, copies the id, description and both validity values
                            ' into aBUMed.
                            For i = 0 To bUMedItemCantidad - 1
                                aBUMed(i).id = BFEResponse_Umed.BFEResultGet(i).Umed_Id
                                aBUMed(i).ds = BFEResponse_Umed.BFEResultGet(i).Umed_Ds
                                aBUMed(i).Vig_Desde = BFEResponse_Umed.BFEResultGet(i).Umed_vig_desde
                                aBUMed(i).Vig_hasta = BFEResponse_Umed.BFEResultGet(i).Umed_vig_hasta
                            Next
                        Else
                            ' The service reported an error; iberrcode and strberrmsg hold it for
                            ' the caller.
                            BFEGetPARAM_UMed = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        ' Any exception while calling or copying is recorded as error 518.
                        BFEGetPARAM_UMed = False
                    End Try
                End If
            Else ' produccion
                ' Production uses the bAFIP proxy, the same family as the non-version-1 document
                ' type path.
                Dim bAuthRequest As New bAFIP.ClsBFEAuthRequest
                Try
                    bAuthRequest.Cuit = CLng(cuit)
                    bAuthRequest.Token = btoken
                    bAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try

                If BFEGetPARAM_UMed Then
                    Try
                        Dim Service As New bAFIP.Service()
                        If ProxyUserName = "" Then
                        Else
                            Service.Proxy = proxydatos()
                        End If
                        ' Sends to bDireccionServicioURL, the address shared with the production
                        ' branch of BFEGetPARAM_TipoDoc.
                        Service.Url = bDireccionServicioURL

                        Dim BFEResponse_Umed As bAFIP.BFEResponse_Umed = Service.BFEGetPARAM_UMed(bAuthRequest)

                        iberrcode = BFEResponse_Umed.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Umed.BFEErr.ErrMsg


                        iberrcode = BFEResponse_Umed.BFEErr.ErrCode
                        strberrmsg = BFEResponse_Umed.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibUMedItemCantidad = BFEResponse_Umed.BFEResultGet.Length
                            ItemCantidad = ibUMedItemCantidad
                            ' Rebuilds aBUMed from the reply length, so units from any earlier
                            ' load are discarded.
                            ReDim aBUMed(ItemCantidad - 1)
                            For i = 0 To bUMedItemCantidad - 1
                                aBUMed(i).id = BFEResponse_Umed.BFEResultGet(i).Umed_Id
                                aBUMed(i).ds = BFEResponse_Umed.BFEResultGet(i).Umed_Ds
                                aBUMed(i).Vig_Desde = BFEResponse_Umed.BFEResultGet(i).Umed_vig_desde
                                aBUMed(i).Vig_hasta = BFEResponse_Umed.BFEResultGet(i).Umed_vig_hasta
                            Next
                        Else
                            BFEGetPARAM_UMed = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        BFEGetPARAM_UMed = False
                    End Try
                End If
            End If
        Else
            ' No valid ticket: False is returned and no error fields are set.
            BFEGetPARAM_UMed = False
        End If
    End Function

End Class
