' Reads single values out of catalog responses already held in fields of the pami instance and
' returns them as text, addressed by a dot-separated path plus one or two indexes. Each of the
' four functions trims and upper-cases the path, splits it into up to four segments, and picks the
' homologation-test response field or the other one according to Modo. Fixed cases handle the list
' name and CANTIDAD counts, and every other segment is resolved by case-insensitive reflection.
' The response fields must be set before these functions are called. Every call resets the shared
' iUltimoNumeroError and strUltimoMensajeError, and any exception during the lookup ends with an
' empty result, error 199 and the exception message.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Web
Imports System.Web.Services
Imports System.Xml.Serialization
Imports QRCoder
Imports System.Drawing


Partial Public Class pami


#Region " Clases Internas para Catalogo Electrónico "


#End Region

#Region " Metodos para Botellas con Codigo de Barra Electrónico "

#Region " Metodos para Catalogo Electrónico "

    ''' <summary>
    ''' Path grammar: "LIST.CANTIDAD" gives the number of list entries. "LIST.MONODROGAS.CANTIDAD"
    ''' gives the number of monodrogas of entry nIndice. "LIST.MONODROGAS.&lt;name&gt;" reads a
    ''' property of monodroga nIndice2 inside entry nIndice. "LIST.&lt;name&gt;" reads a property of
    ''' entry nIndice. Any other single name reads a property of the response's return object.
    ''' </summary>
    Public Function aLeerCatalogoByGTIN(ByVal cTexto As String, ByVal nIndice As Integer, ByVal nIndice2 As Integer) As String
        Dim cItem As String = ""
        Dim cResultado As String
        Dim cSubItem1 As String = ""
        Dim cSubItem2 As String = ""
        Dim cSubItem3 As String = ""
        ' Upper-casing lets the Select Case literals match any input casing, so the reflection
        ' lookups below need IgnoreCase to find properties by the upper-cased name. A Nothing
        ' cTexto throws here, before the error fields are reset, so the exception reaches the
        ' caller and the previous error state is kept.
        cTexto = cTexto.Trim.ToUpper

        cResultado = ""
        ' The error state is cleared on every call, so after a call, error 0 means that call's
        ' lookup raised no exception.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        Dim nPosPto As Integer

        ' Peels off the first segment. For " list.cantidad ", the text becomes "LIST.CANTIDAD",
        ' IndexOf gives 4, cItem becomes "LIST" and "CANTIDAD" is left. With no dot, the whole
        ' text becomes cItem and the rest is empty, so later segments come out as empty strings.
        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cItem = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cItem = cTexto
            cTexto = ""
        End If

        ' Same step for the second segment. An input such as "LIST..X" yields an empty cSubItem1,
        ' which falls into the reflection branch and fails there.
        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem1 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem1 = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem2 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem2 = cTexto
            cTexto = ""
        End If

        ' A fourth segment is taken the same way. Text after a fourth dot is dropped, so
        ' "A.B.C.D.E" reads the same as "A.B.C.D".
        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem3 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem3 = cTexto
            cTexto = ""
        End If

        ' Only the homologation-test mode reads the aat field. Every other Modo value reads
        ' aaRespuestaCatalogoByGTIN, with identical path handling.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            ' When no response is stored, the function returns an empty string and leaves the
            ' error number at 0.
            If Not aatRespuestaCatalogoByGTIN Is Nothing Then
                Try

                    Select Case cItem
                        Case "LIST"
                            Select Case cSubItem1
                                Case "MONODROGAS"
                                    Select Case cSubItem2
                                        Case "CANTIDAD"
                                            ' Counts the monodrogas of list entry nIndice. An
                                            ' nIndice outside the list throws and gives error 199.
                                            cResultado = aatRespuestaCatalogoByGTIN.return.list(nIndice).monodrogas.Length.ToString
                                        Case Else
                                            Dim getValueMedicamento As PropertyInfo

                                            ' The property is resolved on the runtime type of the
                                            ' first monodroga of the first list entry and then
                                            ' applied to monodroga nIndice2 of entry nIndice. Both
                                            ' therefore need that type, and the first entry must
                                            ' have at least one monodroga, or the call fails with
                                            ' error 199.
                                            getValueMedicamento = aatRespuestaCatalogoByGTIN.return.list(0).monodrogas(0).GetType().GetProperty(cSubItem2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                            ' GetProperty returns Nothing for a name that the
                                            ' element type lacks. This call then throws, and the
                                            ' call ends with error 199.
                                            ' A property whose value is Nothing makes ToString
                                            ' throw, which gives error 199 rather than an empty
                                            ' string. Numbers and dates are formatted with the
                                            ' thread's current culture.
                                            cResultado = getValueMedicamento.GetValue(aatRespuestaCatalogoByGTIN.return.list(nIndice).monodrogas(nIndice2), Nothing).ToString
                                    End Select
                                Case "CANTIDAD"
                                    ' Counts the entries of list itself and ignores nIndice, for
                                    ' example 3 for a three-entry list.
                                    cResultado = aatRespuestaCatalogoByGTIN.return.list.Length.ToString
                                Case Else
                                    Dim getValueCatalogo As PropertyInfo

                                    ' The property type is taken from list(0) and the value is
                                    ' read from list(nIndice). An empty list therefore throws here
                                    ' with error 199, whatever nIndice is.
                                    getValueCatalogo = aatRespuestaCatalogoByGTIN.return.list(0).GetType().GetProperty(cSubItem1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                    cResultado = getValueCatalogo.GetValue(aatRespuestaCatalogoByGTIN.return.list(nIndice), Nothing).ToString
                            End Select
                        Case Else
                            Dim getValueCatalogo As PropertyInfo

                            ' Any first segment other than LIST is looked up as a property of the
                            ' return object. Because "LIST" is caught by the case above, a bare
                            ' "LIST" path has an empty cSubItem1 and fails with error 199 instead
                            ' of reading the array.
                            getValueCatalogo = aatRespuestaCatalogoByGTIN.return.GetType().GetProperty(cItem, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                            cResultado = getValueCatalogo.GetValue(aatRespuestaCatalogoByGTIN.return, Nothing).ToString
                    End Select
                Catch ex As Exception
                    ' All lookup failures share code 199: an unknown name, an index out of range,
                    ' a missing array or a Nothing value. Only strUltimoMensajeError tells them
                    ' apart, and cResultado stays empty.
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If
        Else
            ' Mirrors the homologation branch step for step on aaRespuestaCatalogoByGTIN. A change
            ' to one branch has to be repeated in the other to keep both modes answering the same
            ' paths.
            If Not aaRespuestaCatalogoByGTIN Is Nothing Then
                Try

                    Select Case cItem
                        Case "LIST"
                            Select Case cSubItem1
                                Case "MONODROGAS"
                                    Select Case cSubItem2
                                        Case "CANTIDAD"
                                            cResultado = aaRespuestaCatalogoByGTIN.return.list(nIndice).monodrogas.Length.ToString
                                        Case Else
                                            Dim getValueMedicamento As PropertyInfo

                                            getValueMedicamento = aaRespuestaCatalogoByGTIN.return.list(0).monodrogas(0).GetType().GetProperty(cSubItem2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                            cResultado = getValueMedicamento.GetValue(aaRespuestaCatalogoByGTIN.return.list(nIndice).monodrogas(nIndice2), Nothing).ToString
                                    End Select
                                Case "CANTIDAD"
                                    cResultado = aaRespuestaCatalogoByGTIN.return.list.Length.ToString
                                Case Else
                                    Dim getValueCatalogo As PropertyInfo

                                    getValueCatalogo = aaRespuestaCatalogoByGTIN.return.list(0).GetType().GetProperty(cSubItem1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                    cResultado = getValueCatalogo.GetValue(aaRespuestaCatalogoByGTIN.return.list(nIndice), Nothing).ToString
                            End Select
                        Case Else
                            Dim getValueCatalogo As PropertyInfo

                            getValueCatalogo = aaRespuestaCatalogoByGTIN.return.GetType().GetProperty(cItem, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                            cResultado = getValueCatalogo.GetValue(aaRespuestaCatalogoByGTIN.return, Nothing).ToString
                    End Select
                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If
        End If
        ' An empty string is returned both for a failed lookup and for a missing response. Callers
        ' have to check iUltimoNumeroError to tell a failure from a real empty value.
        Return cResultado

    End Function


    ''' <summary>
    ''' Works like aLeerCatalogoByGTIN but on the at and ap GTIN responses, whose list is
    ''' lstProductos and holds no nested array. "LSTPRODUCTOS.CANTIDAD" counts products,
    ''' "LSTPRODUCTOS.&lt;name&gt;" reads a property of product nIndice, and any other name reads a
    ''' property of the return object. nIndice2 plays no part in the lookup.
    ''' </summary>
    Public Function pLeerCatalogoByGTIN(ByVal cTexto As String, ByVal nIndice As Integer, ByVal nIndice2 As Integer) As String
        Dim cItem As String = ""
        Dim cResultado As String
        Dim cSubItem1 As String = ""
        Dim cSubItem2 As String = ""
        Dim cSubItem3 As String = ""
        cTexto = cTexto.Trim.ToUpper

        cResultado = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        Dim nPosPto As Integer

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cItem = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cItem = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem1 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem1 = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem2 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem2 = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem3 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem3 = cTexto
            cTexto = ""
        End If

        ' Homologation-test mode reads atRespuestaCatalogoByGTIN, and every other mode reads
        ' apRespuestaCatalogoByGTIN. A missing response returns an empty string with error 0.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            If Not atRespuestaCatalogoByGTIN Is Nothing Then
                Try
                    Select Case cItem
                        ' The literal is compared with the upper-cased segment, so callers may
                        ' write lstProductos in any casing.
                        Case "LSTPRODUCTOS"
                            Select Case cSubItem1
                                Case "CANTIDAD"
                                    cResultado = atRespuestaCatalogoByGTIN.return.lstProductos.Length.ToString
                                Case Else
                                    Dim getValueCatalogo As PropertyInfo

                                    ' The property is resolved on the type of the first product
                                    ' and read from product nIndice, so an empty lstProductos
                                    ' fails with error 199 even for "LSTPRODUCTOS.<name>".
                                    getValueCatalogo = atRespuestaCatalogoByGTIN.return.lstProductos(0).GetType().GetProperty(cSubItem1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                    cResultado = getValueCatalogo.GetValue(atRespuestaCatalogoByGTIN.return.lstProductos(nIndice), Nothing).ToString
                            End Select
                        Case Else
                            Dim getValueCatalogo As PropertyInfo

                            ' A bare "LSTPRODUCTOS" path leaves cSubItem1 empty and never reaches
                            ' this branch, so the array cannot be read as a whole value.
                            getValueCatalogo = atRespuestaCatalogoByGTIN.return.GetType().GetProperty(cItem, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                            cResultado = getValueCatalogo.GetValue(atRespuestaCatalogoByGTIN.return, Nothing).ToString
                    End Select
                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If
        Else
            ' Same handling as the homologation branch, applied to apRespuestaCatalogoByGTIN.
            If Not apRespuestaCatalogoByGTIN Is Nothing Then
                Try

                    Select Case cItem
                        Case "LSTPRODUCTOS"
                            Select Case cSubItem1
                                Case "CANTIDAD"
                                    ' Returns the product count of the stored response,
                                    ' independent of nIndice.
                                    cResultado = apRespuestaCatalogoByGTIN.return.lstProductos.Length.ToString
                                Case Else
                                    Dim getValueMedicamento As PropertyInfo

                                    getValueMedicamento = apRespuestaCatalogoByGTIN.return.lstProductos(0).GetType().GetProperty(cSubItem1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                    cResultado = getValueMedicamento.GetValue(apRespuestaCatalogoByGTIN.return.lstProductos(nIndice), Nothing).ToString
                            End Select
                        Case Else
                            Dim getValueCatalogo As PropertyInfo

                            getValueCatalogo = apRespuestaCatalogoByGTIN.return.GetType().GetProperty(cItem, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                            cResultado = getValueCatalogo.GetValue(apRespuestaCatalogoByGTIN.return, Nothing).ToString
                    End Select
                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If
        End If
        Return cResultado

    End Function


    ''' <summary>
    ''' GLN counterpart of aLeerCatalogoByGTIN over the aat and aa GLN responses, with one index and
    ''' no nested array. "LIST.CANTIDAD" counts entries, "LIST.&lt;name&gt;" reads a property of
    ''' entry nIndice, and other names read properties of the return object.
    ''' </summary>
    Public Function aLeerCatalogoByGLN(ByVal cTexto As String, ByVal nIndice As Integer) As String
        Dim cItem As String = ""
        Dim cResultado As String
        Dim cSubItem1 As String = ""
        Dim cSubItem2 As String = ""
        Dim cSubItem3 As String = ""
        cTexto = cTexto.Trim.ToUpper

        cResultado = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        Dim nPosPto As Integer

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cItem = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cItem = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem1 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem1 = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem2 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem2 = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem3 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem3 = cTexto
            cTexto = ""
        End If

        ' Homologation-test mode reads aatRespuestaCatalogoByGLN, and every other mode reads
        ' aaRespuestaCatalogoByGLN. With no stored response the result is an empty string with
        ' error 0.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            If Not aatRespuestaCatalogoByGLN Is Nothing Then
                Try

                    Select Case cItem
                        Case "LIST"
                            Select Case cSubItem1
                                Case "CANTIDAD"
                                    cResultado = aatRespuestaCatalogoByGLN.return.list.Length.ToString
                                Case Else
                                    Dim getValueCatalogo As PropertyInfo

                                    ' The type comes from list(0) and the value from
                                    ' list(nIndice). Both must exist and share the property,
                                    ' otherwise the call ends with error 199.
                                    getValueCatalogo = aatRespuestaCatalogoByGLN.return.list(0).GetType().GetProperty(cSubItem1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                    cResultado = getValueCatalogo.GetValue(aatRespuestaCatalogoByGLN.return.list(nIndice), Nothing).ToString
                            End Select
                        Case Else
                            Dim getValueCatalogo As PropertyInfo

                            ' Names not under LIST are read from the return object, for example a
                            ' path with a single segment and no dot.
                            getValueCatalogo = aatRespuestaCatalogoByGLN.return.GetType().GetProperty(cItem, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                            cResultado = getValueCatalogo.GetValue(aatRespuestaCatalogoByGLN.return, Nothing).ToString
                    End Select
                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If
        Else
            ' Same structure as the homologation branch, applied to aaRespuestaCatalogoByGLN.
            If Not aaRespuestaCatalogoByGLN Is Nothing Then
                Try

                    Select Case cItem
                        Case "LIST"
                            Select Case cSubItem1
                                Case "CANTIDAD"
                                    ' Entry count of the stored GLN list, for example 0 for an
                                    ' empty array. A missing array throws and yields error 199.
                                    cResultado = aaRespuestaCatalogoByGLN.return.list.Length.ToString
                                Case Else
                                    Dim getValueMedicamento As PropertyInfo

                                    getValueMedicamento = aaRespuestaCatalogoByGLN.return.list(0).GetType().GetProperty(cSubItem1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                    cResultado = getValueMedicamento.GetValue(aaRespuestaCatalogoByGLN.return.list(nIndice), Nothing).ToString
                            End Select
                        Case Else
                            Dim getValueCatalogo As PropertyInfo

                            getValueCatalogo = aaRespuestaCatalogoByGLN.return.GetType().GetProperty(cItem, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                            cResultado = getValueCatalogo.GetValue(aaRespuestaCatalogoByGLN.return, Nothing).ToString
                    End Select
                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If
        End If
        Return cResultado

    End Function

    ''' <summary>
    ''' GLN counterpart of pLeerCatalogoByGTIN over the at and ap GLN responses, with the list named
    ''' lstAgentes. "LSTAGENTES.CANTIDAD" counts agents, "LSTAGENTES.&lt;name&gt;" reads a property
    ''' of agent nIndice, and other names read properties of the return object.
    ''' </summary>
    Public Function pLeerCatalogoByGLN(ByVal cTexto As String, ByVal nIndice As Integer) As String
        Dim cItem As String = ""
        Dim cResultado As String
        Dim cSubItem1 As String = ""
        Dim cSubItem2 As String = ""
        Dim cSubItem3 As String = ""
        cTexto = cTexto.Trim.ToUpper

        cResultado = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        Dim nPosPto As Integer

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cItem = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cItem = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem1 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem1 = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem2 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem2 = cTexto
            cTexto = ""
        End If

        nPosPto = cTexto.IndexOf(".")
        If nPosPto >= 0 Then
            cSubItem3 = cTexto.Substring(0, nPosPto)
            cTexto = cTexto.Substring(nPosPto + 1)
        Else
            cSubItem3 = cTexto
            cTexto = ""
        End If

        ' Homologation-test mode reads atRespuestaCatalogoByGLN, and every other mode reads
        ' apRespuestaCatalogoByGLN. A missing response gives an empty string with error 0.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            If Not atRespuestaCatalogoByGLN Is Nothing Then
                Try
                    Select Case cItem
                        Case "LSTAGENTES"
                            Select Case cSubItem1
                                Case "CANTIDAD"
                                    cResultado = atRespuestaCatalogoByGLN.return.lstAgentes.Length.ToString
                                Case Else
                                    Dim getValueCatalogo As PropertyInfo

                                    ' Resolved on the first agent's type and read from agent
                                    ' nIndice. An empty lstAgentes or an nIndice past its end ends
                                    ' with error 199.
                                    getValueCatalogo = atRespuestaCatalogoByGLN.return.lstAgentes(0).GetType().GetProperty(cSubItem1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                    cResultado = getValueCatalogo.GetValue(atRespuestaCatalogoByGLN.return.lstAgentes(nIndice), Nothing).ToString
                            End Select
                        Case Else
                            Dim getValueCatalogo As PropertyInfo

                            getValueCatalogo = atRespuestaCatalogoByGLN.return.GetType().GetProperty(cItem, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                            cResultado = getValueCatalogo.GetValue(atRespuestaCatalogoByGLN.return, Nothing).ToString
                    End Select
                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If
        Else
            ' Same handling as the homologation branch, applied to apRespuestaCatalogoByGLN.
            If Not apRespuestaCatalogoByGLN Is Nothing Then
                Try

                    Select Case cItem
                        Case "LSTAGENTES"
                            Select Case cSubItem1
                                Case "CANTIDAD"
                                    cResultado = apRespuestaCatalogoByGLN.return.lstAgentes.Length.ToString
                                Case Else
                                    Dim getValueMedicamento As PropertyInfo

                                    ' Takes the property from lstAgentes(0) as in the homologation
                                    ' branch, so an empty agent list fails here even when a
                                    ' property name is given.
                                    getValueMedicamento = apRespuestaCatalogoByGLN.return.lstAgentes(0).GetType().GetProperty(cSubItem1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                    cResultado = getValueMedicamento.GetValue(apRespuestaCatalogoByGLN.return.lstAgentes(nIndice), Nothing).ToString
                            End Select
                        Case Else
                            Dim getValueCatalogo As PropertyInfo

                            getValueCatalogo = apRespuestaCatalogoByGLN.return.GetType().GetProperty(cItem, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                            cResultado = getValueCatalogo.GetValue(apRespuestaCatalogoByGLN.return, Nothing).ToString
                    End Select
                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If
        End If
        ' The result is only meaningful together with iUltimoNumeroError. 0 with an empty string
        ' means either an empty value or no stored response.
        Return cResultado

    End Function


#End Region

#End Region

End Class
