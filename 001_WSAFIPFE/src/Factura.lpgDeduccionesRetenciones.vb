' Flattens three nested objects, xlpgDebito, xlpgCredito and xlpgLiquidacion, into scalar
' properties on Factura, so a caller can fill or read them one value at a time. The field
' lpgImputacion picks the object a property reaches: 1 for xlpgDebito, -1 for xlpgCredito, and for
' most properties any other value for xlpgLiquidacion. lpgRetOPer picks between the retenciones
' and percepciones arrays, and lpgIndiceItem picks the element inside an array. The ItemCantidad
' properties create those arrays and report their lengths, so calls must go in order: set
' lpgImputacion and lpgRetOPer, set the count, then for each index set lpgIndiceItem and the
' per-item properties. Certificate properties ignore lpgImputacion and always address
' xlpgLiquidacion.certificados, and the String-typed numeric properties convert text to Long,
' turning an empty string into zero.
Imports System.Security.Cryptography
Imports System.Web

Partial Public Class Factura

    '--> Consultas LPG <--

    Public Property lpgimporteAjustarIva105() As Double
        Get
            ' With lpgImputacion equal to 1 the amount lives on xlpgDebito, and every other value,
            ' 0 and -1 alike, goes to xlpgCredito, so unlike the item properties below there is no
            ' path to xlpgLiquidacion here. Example: lpgImputacion = 0 reads
            ' xlpgCredito.importeAjustarIva105.
            If Me.lpgImputacion = 1 Then
                Return Me.xlpgDebito.importeAjustarIva105
            Else
                Return Me.xlpgCredito.importeAjustarIva105
            End If
        End Get
        Set(ByVal value As Double)
            ' The setter uses the same two-way test as the getter, so a value written and read
            ' back under the same lpgImputacion lands on the same object.
            If Me.lpgImputacion = 1 Then
                Me.xlpgDebito.importeAjustarIva105 = value
            Else
                Me.xlpgCredito.importeAjustarIva105 = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same routing as lpgimporteAjustarIva105: 1 goes to xlpgDebito and any other lpgImputacion to
    ''' xlpgCredito, and the setter mirrors the getter.
    ''' </summary>
    Public Property lpgimporteAjustarIva21() As Double
        Get
            If Me.lpgImputacion = 1 Then
                Return Me.xlpgDebito.importeAjustarIva21
            Else
                Return Me.xlpgCredito.importeAjustarIva21
            End If
        End Get
        Set(ByVal value As Double)
            If Me.lpgImputacion = 1 Then
                Me.xlpgDebito.importeAjustarIva21 = value
            Else
                Me.xlpgCredito.importeAjustarIva21 = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reports or creates the deducciones array of the object selected by lpgImputacion, and its
    ''' length is the range lpgIndiceItem must stay within for the lpgdeduccion properties further
    ''' down.
    ''' </summary>
    Public Property lpgdeduccionesItemCantidad() As Integer
        Get
            Select Case Me.lpgImputacion
                Case 1
                    ' An array that was never created counts as zero items, so callers can read
                    ' the count before any setter has run.
                    If Me.xlpgDebito.deducciones Is Nothing Then
                        Return 0
                    Else
                        Return Me.xlpgDebito.deducciones.Length
                    End If
                Case -1
                    If Me.xlpgCredito.deducciones Is Nothing Then
                        Return 0
                    Else
                        Return Me.xlpgCredito.deducciones.Length
                    End If
                ' Case Else catches 0 and also any value other than 1 and -1, so an unexpected
                ' lpgImputacion such as 2 addresses xlpgLiquidacion without complaint.
                Case Else
                    '0
                    If Me.xlpgLiquidacion.deducciones Is Nothing Then
                        Return 0
                    Else
                        Return Me.xlpgLiquidacion.deducciones.Length
                    End If
            End Select
        End Get
        Set(ByVal value As Integer)
            ' The setter creates an array whose upper bound is value - 1, which gives exactly
            ' value elements: for value = 3 the indices are 0 to 2, and for value = 0 it creates
            ' an empty array that the getter then reports as 0 rather than as Nothing.
            Select Case lpgImputacion
                Case 1
                    ' Assigning a new array replaces the previous one, so anything already stored
                    ' in the old deducciones is dropped, and the count should be set once, before
                    ' the items are filled. A count below zero gives a negative length, which .NET
                    ' rejects with an exception.
                    Me.xlpgDebito.deducciones = New lpgDeduccion(value - 1) {}
                Case -1
                    Me.xlpgCredito.deducciones = New lpgDeduccion(value - 1) {}
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones = New lpgDeduccion(value - 1) {}
            End Select

        End Set
    End Property
    ''' <summary>
    ''' Six arrays sit behind this one count: lpgRetOPer chooses retenciones when it is 0 and
    ''' percepciones for any other value, and lpgImputacion then picks the object. Example:
    ''' lpgRetOPer = 2 and lpgImputacion = 0 read xlpgLiquidacion.percepciones.Length, or 0 if that
    ''' array is Nothing.
    ''' </summary>
    Public Property lpgretencionesItemCantidad() As Integer
        Get
            If Me.lpgRetOPer = 0 Then 'retenciones
                Select Case Me.lpgImputacion
                    Case 1
                        If Me.xlpgDebito.retenciones Is Nothing Then
                            Return 0
                        Else
                            Return Me.xlpgDebito.retenciones.Length
                        End If

                    Case -1
                        If Me.xlpgCredito.retenciones Is Nothing Then
                            Return 0
                        Else
                            Return Me.xlpgCredito.retenciones.Length
                        End If

                    Case Else
                        '0
                        If Me.xlpgLiquidacion.retenciones Is Nothing Then
                            Return 0
                        Else
                            Return Me.xlpgLiquidacion.retenciones.Length
                        End If
                End Select
            Else 'percepciones
                Select Case Me.lpgImputacion
                    Case 1
                        If Me.xlpgDebito.percepciones Is Nothing Then
                            Return 0
                        Else
                            Return Me.xlpgDebito.percepciones.Length
                        End If
                    Case -1
                        If Me.xlpgCredito.percepciones Is Nothing Then
                            Return 0
                        Else
                            Return Me.xlpgCredito.percepciones.Length
                        End If
                    Case Else
                        '0
                        If Me.xlpgLiquidacion.percepciones Is Nothing Then
                            Return 0
                        Else
                            Return Me.xlpgLiquidacion.percepciones.Length
                        End If

                End Select
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter makes the same two decisions as the getter, so lpgRetOPer and
            ' lpgImputacion must already hold their intended values when the count is set, and
            ' must hold the same values while the items are filled.
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.retenciones = New lpgRetencion(value - 1) {}
                    Case -1
                        Me.xlpgCredito.retenciones = New lpgRetencion(value - 1) {}
                    Case Else
                        '0
                        Me.xlpgLiquidacion.retenciones = New lpgRetencion(value - 1) {}
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        ' Percepciones arrays are created with lpgRetencion elements, the same
                        ' type as retenciones, which lets the single set of lpgretencion
                        ' properties below address either array.
                        Me.xlpgDebito.percepciones = New lpgRetencion(value - 1) {}
                    Case -1
                        Me.xlpgCredito.percepciones = New lpgRetencion(value - 1) {}
                    Case Else
                        '0
                        Me.xlpgLiquidacion.percepciones = New lpgRetencion(value - 1) {}

                End Select
            End If
        End Set
    End Property
    ''' <summary>
    ''' Converts the entry selected by lpgIndiceItem to text. An index at or beyond the count set
    ''' through lpgrespuestaCOEitemcantidad raises IndexOutOfRangeException.
    ''' </summary>
    Public ReadOnly Property lpgrespuestaCOErelacionado() As String
        'miembro de relacion de lpgrespuestaCOEitemcantidad
        Get
            'el indice comienza en cero
            Return Me.ilpgCOE(Me.lpgIndiceItem).ToString()
        End Get
    End Property
    ''' <summary>
    ''' Unlike the other counts, ilpgCOE does not depend on lpgImputacion, and the getter reads
    ''' Length directly, so the array has to be sized before the count is read. ReDim without
    ''' Preserve discards any COE values already held, so for value = 4 the result is four fresh
    ''' entries with indices 0 to 3.
    ''' </summary>
    Public Property lpgrespuestaCOEitemcantidad() As Integer
        Get
            Return Me.ilpgCOE.Length
        End Get
        Set(ByVal value As Integer)
            'asignamos el tamaño al array que contendra los COE retornados
            ReDim Me.ilpgCOE(value - 1)
        End Set
    End Property
    ''' <summary>
    ''' Same allocation pattern as lpgdeduccionesItemCantidad, applied to the opcionales array of
    ''' lpgOpcion elements on the object chosen by lpgImputacion, with Nothing reported as 0.
    ''' </summary>
    Public Property lpgopcionalesItemCantidad() As Integer
        Get
            Select Case Me.lpgImputacion
                Case 1
                    If Me.xlpgDebito.opcionales Is Nothing Then
                        Return 0
                    Else
                        Return Me.xlpgDebito.opcionales.Length
                    End If
                Case -1
                    If Me.xlpgCredito.opcionales Is Nothing Then
                        Return 0
                    Else
                        Return Me.xlpgCredito.opcionales.Length
                    End If
                Case Else
                    '0
                    If Me.xlpgLiquidacion.opcionales Is Nothing Then
                        Return 0
                    Else
                        Return Me.xlpgLiquidacion.opcionales.Length
                    End If
            End Select
        End Get
        Set(ByVal value As Integer)
            ' Setting this count replaces the opcionales array of the selected object and loses
            ' any options stored before.
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.opcionales = New lpgOpcion(value - 1) {}
                Case -1
                    Me.xlpgCredito.opcionales = New lpgOpcion(value - 1) {}
                Case Else
                    '0
                    Me.xlpgLiquidacion.opcionales = New lpgOpcion(value - 1) {}

            End Select
        End Set
    End Property
    ''' <summary>
    ''' AjusteCertificados are read and written only on xlpgDebito and xlpgCredito. With
    ''' lpgImputacion at 0, or any value other than 1 and -1, the getter reports 0 and the setter
    ''' changes no object.
    ''' </summary>
    Public Property lpgAjusteCertificadoItemCantidad() As Integer
        Get
            Select Case Me.lpgImputacion
                Case 1
                    If Me.xlpgDebito.AjusteCertificados Is Nothing Then
                        Return 0
                    Else
                        Return Me.xlpgDebito.AjusteCertificados.Length
                    End If
                Case -1
                    If Me.xlpgCredito.AjusteCertificados Is Nothing Then
                        Return 0
                    Else
                        Return Me.xlpgCredito.AjusteCertificados.Length
                    End If
                Case Else
                    '0
                    Return 0
            End Select
        End Get
        Set(ByVal value As Integer)
            ' There is no Case Else, so a count set while lpgImputacion is neither 1 nor -1 is
            ' discarded, and a later read under the same lpgImputacion still returns 0.
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.AjusteCertificados = New lpgAjusteCertificado(value - 1) {}
                Case -1
                    Me.xlpgCredito.AjusteCertificados = New lpgAjusteCertificado(value - 1) {}
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The certificate properties address xlpgLiquidacion.certificados at lpgIndiceItem whatever
    ''' lpgImputacion holds. No property here creates the certificados array, so it must already
    ''' exist with enough elements before these are used.
    ''' </summary>
    Public Property lpgcertificadocampania() As String
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).campania.ToString()
        End Get
        Set(ByVal value As String)
            ' An empty string is stored as zero. Other text goes through CLng, which reads the
            ' number by the current culture and rounds fractions to the nearest whole number with
            ' ties to even ("12.5" becomes 12, "13.5" becomes 14), and it throws for non-numeric
            ' text.
            If value = "" Then value = "0"
            ' The target element comes from lpgIndiceItem, so writing a field of another
            ' certificate needs lpgIndiceItem changed first.
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).campania = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Boolean companion to campania on the same certificate, stored and returned unchanged.
    ''' </summary>
    Public Property lpgcertificadocampaniaNo() As Boolean
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).campaniaNo
        End Get
        Set(ByVal value As Boolean)
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).campaniaNo = value
        End Set
    End Property
    ''' <summary>
    ''' Same text-to-Long conversion as lpgcertificadocampania, and the getter returns the stored
    ''' number as text, so an empty string written comes back as "0".
    ''' </summary>
    Public Property lpgcertificadocodLocalidadProcedencia() As String
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).codLocalidadProcedencia.ToString()
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).codLocalidadProcedencia = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Follows the same empty-to-zero and CLng rule as the other numeric certificate fields.
    ''' </summary>
    Public Property lpgcertificadocodProvProcedencia() As String
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).codProvProcedencia.ToString()
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).codProvProcedencia = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Leading zeros are lost in the round trip: writing "00123" stores 123, and reading returns
    ''' "123".
    ''' </summary>
    Public Property lpgcertificadonroCertificadoDeposito() As String
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).nroCertificadoDeposito.ToString()
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).nroCertificadoDeposito = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' pesoNeto is converted with CLng, so a weight given with decimals is rounded to a whole
    ''' number before storage; for example "1500.6" becomes 1501.
    ''' </summary>
    Public Property lpgcertificadopesoNeto() As String
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).pesoNeto.ToString()
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).pesoNeto = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Same conversion as pesoNeto, applied to PesoNetoTotalCertificado on the current certificate.
    ''' </summary>
    Public Property lpgcertificadoPesoNetoTotalCertificado() As String
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).PesoNetoTotalCertificado.ToString()
        End Get
        Set(ByVal value As String)
            If value = "" Then value = "0"
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).PesoNetoTotalCertificado = CLng(value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for PesoNetoTotalCertificado, passed through without conversion.
    ''' </summary>
    Public Property lpgcertificadoPesoNetoTotalCertificadoNo() As Boolean
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).PesoNetoTotalCertificadoNo
        End Get
        Set(ByVal value As Boolean)
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).PesoNetoTotalCertificadoNo = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other certificate fields, this one is stored as a String, and the getter hands it
    ''' back as stored.
    ''' </summary>
    Public Property lpgcertificadotipoCertificadoDeposito() As String
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).tipoCertificadoDeposito
        End Get
        Set(ByVal value As String)
            ' The round trip through CLng and CStr reduces the text to a plain integer, so "07" is
            ' stored as "7". There is no empty-string default here, so an empty string reaches
            ' CLng and raises InvalidCastException.
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).tipoCertificadoDeposito = CStr(CLng(value))
        End Set
    End Property
    ''' <summary>
    ''' The closing date is exchanged as eight digits in year, month, day order, and the getter
    ''' formats the stored DateTime with that same pattern.
    ''' </summary>
    Public Property lpgcertificadofechaCierre() As String
        Get
            Return Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).fechaCierre.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            ' An empty string is replaced by a fixed default date before parsing, so the setter
            ' never tries to parse empty text. ParseExact with a Nothing provider uses the current
            ' culture, and any text that does not match the eight-digit layout exactly throws
            ' FormatException.
            If value = "" Then value = "20010101"
            Me.xlpgLiquidacion.certificados(Me.lpgIndiceItem).fechaCierre = System.DateTime.ParseExact(value, "yyyyMMdd", Nothing)
        End Set
    End Property
    ''' <summary>
    ''' The deduction properties index the deducciones array of the object chosen by lpgImputacion
    ''' (1, -1, or otherwise xlpgLiquidacion) at lpgIndiceItem, so lpgdeduccionesItemCantidad must
    ''' have been set under the same lpgImputacion first.
    ''' </summary>
    Public Property lpgdeducciondiasAlmacenaje() As String
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).diasAlmacenaje.ToString()
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).diasAlmacenaje.ToString()
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).diasAlmacenaje.ToString()
            End Select
        End Get
        Set(ByVal value As String)
            ' Blank input counts as zero days, and other text is rounded to a whole Long by CLng;
            ' for example "30" stores 30 and "2.5" stores 2.
            If value = "" Then value = "0"
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).diasAlmacenaje = CLng(value)
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).diasAlmacenaje = CLng(value)
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).diasAlmacenaje = CLng(value)
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Boolean stored beside diasAlmacenaje on the same deduction item, routed by the same
    ''' lpgImputacion switch.
    ''' </summary>
    Public Property lpgdeducciondiasAlmacenajeNo() As Boolean
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).diasAlmacenajeNo
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).diasAlmacenajeNo
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).diasAlmacenajeNo
            End Select
        End Get
        Set(ByVal value As Boolean)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).diasAlmacenajeNo = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).diasAlmacenajeNo = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).diasAlmacenajeNo = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' The numeric deduction fields from here on are typed Double and stored exactly as given,
    ''' unlike diasAlmacenaje, which arrives as text and is rounded.
    ''' </summary>
    Public Property lpgdeduccionalicuotaIva() As Double
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).alicuotaIva
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).alicuotaIva
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).alicuotaIva
            End Select
        End Get
        Set(ByVal value As Double)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).alicuotaIva = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).alicuotaIva = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).alicuotaIva = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' baseCalculo on the current deduction, addressed by lpgImputacion and lpgIndiceItem without
    ''' conversion.
    ''' </summary>
    Public Property lpgdeduccionbaseCalculo() As Double
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).baseCalculo
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).baseCalculo
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).baseCalculo
            End Select
        End Get
        Set(ByVal value As Double)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).baseCalculo = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).baseCalculo = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).baseCalculo = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Flag paired with baseCalculo. Reading it for an index outside the created deducciones
    ''' throws, as every per-item property here does.
    ''' </summary>
    Public Property lpgdeduccionbaseCalculoNo() As Boolean
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).baseCalculoNo
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).baseCalculoNo
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).baseCalculoNo
            End Select
        End Get
        Set(ByVal value As Boolean)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).baseCalculoNo = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).baseCalculoNo = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).baseCalculoNo = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' comisionGastosAdm is passed through as a Double. Because of the three-way switch, a value
    ''' written under lpgImputacion 1 is not visible when reading under -1 or 0.
    ''' </summary>
    Public Property lpgdeduccioncomisionGastosAdm() As Double
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).comisionGastosAdm
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).comisionGastosAdm
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).comisionGastosAdm
            End Select
        End Get
        Set(ByVal value As Double)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).comisionGastosAdm = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).comisionGastosAdm = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).comisionGastosAdm = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Flag paired with comisionGastosAdm on the same deduction element.
    ''' </summary>
    Public Property lpgdeduccioncomisionGastosAdmNo() As Boolean
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).comisionGastosAdmNo
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).comisionGastosAdmNo
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).comisionGastosAdmNo
            End Select
        End Get
        Set(ByVal value As Boolean)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).comisionGastosAdmNo = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).comisionGastosAdmNo = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).comisionGastosAdmNo = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' precioPKGdiario of the current deduction, stored as given.
    ''' </summary>
    Public Property lpgdeduccionprecioPKGdiario() As Double
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).precioPKGdiario
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).precioPKGdiario
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).precioPKGdiario
            End Select
        End Get
        Set(ByVal value As Double)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).precioPKGdiario = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).precioPKGdiario = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).precioPKGdiario = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Flag paired with precioPKGdiario, with getter and setter using the same lpgImputacion
    ''' routing.
    ''' </summary>
    Public Property lpgdeduccionprecioPKGdiarioNo() As Boolean
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).precioPKGdiarioNo
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).precioPKGdiarioNo
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).precioPKGdiarioNo
            End Select
        End Get
        Set(ByVal value As Boolean)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).precioPKGdiarioNo = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).precioPKGdiarioNo = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).precioPKGdiarioNo = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' The concept code is kept as a String without validation or trimming, so whatever text the
    ''' caller passes is what is stored.
    ''' </summary>
    Public Property lpgdeduccioncodigoConcepto() As String
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).codigoConcepto
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).codigoConcepto
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).codigoConcepto
            End Select
        End Get
        Set(ByVal value As String)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).codigoConcepto = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).codigoConcepto = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).codigoConcepto = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Free-text detalleAclaratorio for the current deduction, stored unchanged.
    ''' </summary>
    Public Property lpgdeducciondetalleAclaratorio() As String
        Get
            Select Case Me.lpgImputacion
                Case 1
                    Return Me.xlpgDebito.deducciones(Me.lpgIndiceItem).detalleAclaratorio
                Case -1
                    Return Me.xlpgCredito.deducciones(Me.lpgIndiceItem).detalleAclaratorio
                Case Else
                    '0
                    Return Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).detalleAclaratorio
            End Select
        End Get
        Set(ByVal value As String)
            Select Case Me.lpgImputacion
                Case 1
                    Me.xlpgDebito.deducciones(Me.lpgIndiceItem).detalleAclaratorio = value
                Case -1
                    Me.xlpgCredito.deducciones(Me.lpgIndiceItem).detalleAclaratorio = value
                Case Else
                    '0
                    Me.xlpgLiquidacion.deducciones(Me.lpgIndiceItem).detalleAclaratorio = value
            End Select
        End Set
    End Property
    ''' <summary>
    ''' The retencion properties apply two switches before indexing: lpgRetOPer = 0 selects
    ''' retenciones and any other value selects percepciones, and lpgImputacion then selects the
    ''' object. Example: lpgRetOPer = 1, lpgImputacion = -1 and lpgIndiceItem = 2 read
    ''' xlpgCredito.percepciones(2).alicuota, which needs lpgretencionesItemCantidad set to at least
    ''' 3 under the same two values.
    ''' </summary>
    Public Property lpgretencionalicuota() As Double
        Get
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.retenciones(Me.lpgIndiceItem).alicuota
                    Case -1
                        Return Me.xlpgCredito.retenciones(Me.lpgIndiceItem).alicuota
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).alicuota
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.percepciones(Me.lpgIndiceItem).alicuota
                    Case -1
                        Return Me.xlpgCredito.percepciones(Me.lpgIndiceItem).alicuota
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).alicuota
                End Select
            End If
        End Get
        Set(ByVal value As Double)
            ' The setter repeats both switches, so changing lpgRetOPer between writing and reading
            ' makes the read hit a different array.
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.retenciones(Me.lpgIndiceItem).alicuota = value
                    Case -1
                        Me.xlpgCredito.retenciones(Me.lpgIndiceItem).alicuota = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).alicuota = value
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.percepciones(Me.lpgIndiceItem).alicuota = value
                    Case -1
                        Me.xlpgCredito.percepciones(Me.lpgIndiceItem).alicuota = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).alicuota = value
                End Select
            End If
        End Set
    End Property
    ''' <summary>
    ''' baseCalculo of the current retention or perception, passed through as a Double.
    ''' </summary>
    Public Property lpgretencionbaseCalculo() As Double
        Get
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.retenciones(Me.lpgIndiceItem).baseCalculo
                    Case -1
                        Return Me.xlpgCredito.retenciones(Me.lpgIndiceItem).baseCalculo
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).baseCalculo
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.percepciones(Me.lpgIndiceItem).baseCalculo
                    Case -1
                        Return Me.xlpgCredito.percepciones(Me.lpgIndiceItem).baseCalculo
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).baseCalculo
                End Select
            End If
        End Get
        Set(ByVal value As Double)
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.retenciones(Me.lpgIndiceItem).baseCalculo = value
                    Case -1
                        Me.xlpgCredito.retenciones(Me.lpgIndiceItem).baseCalculo = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).baseCalculo = value
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.percepciones(Me.lpgIndiceItem).baseCalculo = value
                    Case -1
                        Me.xlpgCredito.percepciones(Me.lpgIndiceItem).baseCalculo = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).baseCalculo = value
                End Select
            End If
        End Set
    End Property
    ''' <summary>
    ''' Flag paired with baseCalculo for the item picked by lpgRetOPer, lpgImputacion and
    ''' lpgIndiceItem.
    ''' </summary>
    Public Property lpgretencionbaseCalculoNo() As Boolean
        Get
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.retenciones(Me.lpgIndiceItem).baseCalculoNo
                    Case -1
                        Return Me.xlpgCredito.retenciones(Me.lpgIndiceItem).baseCalculoNo
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).baseCalculoNo
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.percepciones(Me.lpgIndiceItem).baseCalculoNo
                    Case -1
                        Return Me.xlpgCredito.percepciones(Me.lpgIndiceItem).baseCalculoNo
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).baseCalculoNo
                End Select
            End If
        End Get
        Set(ByVal value As Boolean)
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.retenciones(Me.lpgIndiceItem).baseCalculoNo = value
                    Case -1
                        Me.xlpgCredito.retenciones(Me.lpgIndiceItem).baseCalculoNo = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).baseCalculoNo = value
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.percepciones(Me.lpgIndiceItem).baseCalculoNo = value
                    Case -1
                        Me.xlpgCredito.percepciones(Me.lpgIndiceItem).baseCalculoNo = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).baseCalculoNo = value
                End Select
            End If
        End Set
    End Property
    ''' <summary>
    ''' Certificate amount for the selected retention or perception. Percepciones use the same
    ''' lpgRetencion field, so this one property serves both arrays.
    ''' </summary>
    Public Property lpgretencionimportecertificadoretencion() As Double
        Get
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.retenciones(Me.lpgIndiceItem).importecertificadoretencion
                    Case -1
                        Return Me.xlpgCredito.retenciones(Me.lpgIndiceItem).importecertificadoretencion
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).importecertificadoretencion
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.percepciones(Me.lpgIndiceItem).importecertificadoretencion
                    Case -1
                        Return Me.xlpgCredito.percepciones(Me.lpgIndiceItem).importecertificadoretencion
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).importecertificadoretencion
                End Select
            End If
        End Get
        Set(ByVal value As Double)
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.retenciones(Me.lpgIndiceItem).importecertificadoretencion = value
                    Case -1
                        Me.xlpgCredito.retenciones(Me.lpgIndiceItem).importecertificadoretencion = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).importecertificadoretencion = value
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.percepciones(Me.lpgIndiceItem).importecertificadoretencion = value
                    Case -1
                        Me.xlpgCredito.percepciones(Me.lpgIndiceItem).importecertificadoretencion = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).importecertificadoretencion = value
                End Select
            End If
        End Set
    End Property
    ''' <summary>
    ''' Flag paired with importecertificadoretencion, routed through the same two switches.
    ''' </summary>
    Public Property lpgretencionimportecertificadoretencionNo() As Boolean
        Get
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.retenciones(Me.lpgIndiceItem).importecertificadoretencionNo
                    Case -1
                        Return Me.xlpgCredito.retenciones(Me.lpgIndiceItem).importecertificadoretencionNo
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).importecertificadoretencionNo
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.percepciones(Me.lpgIndiceItem).importecertificadoretencionNo
                    Case -1
                        Return Me.xlpgCredito.percepciones(Me.lpgIndiceItem).importecertificadoretencionNo
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).importecertificadoretencionNo
                End Select
            End If
        End Get
        Set(ByVal value As Boolean)
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.retenciones(Me.lpgIndiceItem).importecertificadoretencionNo = value
                    Case -1
                        Me.xlpgCredito.retenciones(Me.lpgIndiceItem).importecertificadoretencionNo = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).importecertificadoretencionNo = value
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.percepciones(Me.lpgIndiceItem).importecertificadoretencionNo = value
                    Case -1
                        Me.xlpgCredito.percepciones(Me.lpgIndiceItem).importecertificadoretencionNo = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).importecertificadoretencionNo = value
                End Select
            End If
        End Set
    End Property
    ''' <summary>
    ''' Concept code of the selected retention or perception, stored as text without checks.
    ''' </summary>
    Public Property lpgretencioncodigoConcepto() As String
        Get
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.retenciones(Me.lpgIndiceItem).codigoConcepto
                    Case -1
                        Return Me.xlpgCredito.retenciones(Me.lpgIndiceItem).codigoConcepto
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).codigoConcepto
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Return Me.xlpgDebito.percepciones(Me.lpgIndiceItem).codigoConcepto
                    Case -1
                        Return Me.xlpgCredito.percepciones(Me.lpgIndiceItem).codigoConcepto
                    Case Else
                        '0
                        Return Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).codigoConcepto
                End Select
            End If
        End Get
        Set(ByVal value As String)
            If Me.lpgRetOPer = 0 Then
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.retenciones(Me.lpgIndiceItem).codigoConcepto = value
                    Case -1
                        Me.xlpgCredito.retenciones(Me.lpgIndiceItem).codigoConcepto = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.retenciones(Me.lpgIndiceItem).codigoConcepto = value
                End Select
            Else
                Select Case Me.lpgImputacion
                    Case 1
                        Me.xlpgDebito.percepciones(Me.lpgIndiceItem).codigoConcepto = value
                    Case -1
                        Me.xlpgCredito.percepciones(Me.lpgIndiceItem).codigoConcepto = value
                    Case Else
                        '0
                        Me.xlpgLiquidacion.percepciones(Me.lpgIndiceItem).codigoConcepto = value
                End Select
            End If
        End Set
    End Property

End Class
