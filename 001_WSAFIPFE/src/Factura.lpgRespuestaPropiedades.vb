' Exposes the Factura state as flat scalar properties, so a caller that can only read and write
' simple values can walk nested records one item at a time. Indexed properties read cursor fields
' that must be set beforehand. lpgImputacion picks among xlpgDebito (1), xlpgCredito (-1) and
' xlpgLiquidacion (anything else). lpgRetOPer picks retenciones (0) or percepciones (nonzero), and
' lpgIndiceItem, IndiceItem, fxIndiceItem and indice select the array slot. The caller therefore
' positions those cursors first, then gets or sets the property; a cursor left from an earlier
' step addresses a different record without any error. Read-only lpgRespuesta properties project
' the response held in lpgxRespuesta into strings and doubles, and their count properties return
' zero for absent arrays so loops can be bounded.
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization

Partial Public Class Factura
    'Modificados en este corte:
    'CAE 30/04/2016

    'DEBITO 08/02/2019
    'CREDITO

    Property lpgretenciondetalleAclaratorio() As String
        Get
            ' Two-level dispatch shared by every retention/perception property: lpgRetOPer = 0
            ' routes to the retenciones collection and any other value to percepciones, then
            ' lpgImputacion chooses the owning object. For example lpgRetOPer = 2, lpgImputacion =
            ' -1 and lpgIndiceItem = 3 read xlpgCredito.percepciones(3).detalleAclaratorio.
            If lpgRetOPer = 0 Then
                ' Case Else catches every imputation other than 1 and -1, including 0 or a
                ' never-set value, so an unexpected code falls through to the liquidation object
                ' instead of raising an error.
                Select Case lpgImputacion
                    Case 1
                        ' There is no bounds check on lpgIndiceItem, so an index outside the
                        ' collection raises an exception rather than returning a blank.
                        Return xlpgDebito.retenciones(lpgIndiceItem).detalleAclaratorio
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.retenciones(lpgIndiceItem).detalleAclaratorio
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.retenciones(lpgIndiceItem).detalleAclaratorio
                End Select
            Else
                ' Nonzero lpgRetOPer runs the same imputation switch over percepciones, which
                ' exposes the same member names as retenciones.
                Select Case lpgImputacion
                    Case 1
                        Return xlpgDebito.percepciones(lpgIndiceItem).detalleAclaratorio
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.percepciones(lpgIndiceItem).detalleAclaratorio
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.percepciones(lpgIndiceItem).detalleAclaratorio
                End Select
            End If
        End Get
        Set(value As String)
            ' The setter mirrors the getter's branching exactly, so a value written under one
            ' combination of lpgRetOPer, lpgImputacion and lpgIndiceItem is read back only under
            ' that same combination.
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        xlpgDebito.retenciones(lpgIndiceItem).detalleAclaratorio = value
                    Case -1
                        'COMPRAS
                        xlpgCredito.retenciones(lpgIndiceItem).detalleAclaratorio = value
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.retenciones(lpgIndiceItem).detalleAclaratorio = value
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        xlpgDebito.percepciones(lpgIndiceItem).detalleAclaratorio = value
                    Case -1
                        'COMPRAS
                        xlpgCredito.percepciones(lpgIndiceItem).detalleAclaratorio = value
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.percepciones(lpgIndiceItem).detalleAclaratorio = value
                End Select
            End If
        End Set
    End Property
    ''' <summary>
    ''' Presents the certificate date as eight-digit yyyyMMdd text while the underlying member holds
    ''' a DateTime, converting in both directions.
    ''' </summary>
    Property lpgretencionfechaCertificadoRetencion() As String
        Get
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        ' The custom pattern gives year, month and day with no separators, month
                        ' and day zero-padded to two digits, and any time of day dropped.
                        Return xlpgDebito.retenciones(lpgIndiceItem).fechaCertificadoRetencion.ToString("yyyyMMdd")
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.retenciones(lpgIndiceItem).fechaCertificadoRetencion.ToString("yyyyMMdd")
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.retenciones(lpgIndiceItem).fechaCertificadoRetencion.ToString("yyyyMMdd")
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        Return xlpgDebito.percepciones(lpgIndiceItem).fechaCertificadoRetencion.ToString("yyyyMMdd")
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.percepciones(lpgIndiceItem).fechaCertificadoRetencion.ToString("yyyyMMdd")
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.percepciones(lpgIndiceItem).fechaCertificadoRetencion.ToString("yyyyMMdd")
                End Select
            End If
        End Get
        Set(value As String)
            ' Blank input is replaced with a fixed default date string before parsing, so
            ' ParseExact does not throw on an empty value; the getter then returns that default
            ' rather than an empty string.
            If value = "" Then value = "20010101"
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        ' ParseExact demands exactly the yyyyMMdd shape; anything else, or an
                        ' impossible day such as a thirteenth month, raises FormatException.
                        ' Passing Nothing as the provider means the current culture's format
                        ' settings are used.
                        xlpgDebito.retenciones(lpgIndiceItem).fechaCertificadoRetencion = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
                    Case -1
                        'COMPRAS
                        xlpgCredito.retenciones(lpgIndiceItem).fechaCertificadoRetencion = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.retenciones(lpgIndiceItem).fechaCertificadoRetencion = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        xlpgDebito.percepciones(lpgIndiceItem).fechaCertificadoRetencion = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
                    Case -1
                        'COMPRAS
                        xlpgCredito.percepciones(lpgIndiceItem).fechaCertificadoRetencion = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.percepciones(lpgIndiceItem).fechaCertificadoRetencion = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
                End Select
            End If
        End Set
    End Property
    'fechaCertificadoRetencionNo
    Property lpgretencionfechaCertificadoRetencionNo() As Boolean
        Get
            ' Same cursor routing as the date property; the flag is stored as given, and this file
            ' never sets it from the date property or the date property from it.
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        Return xlpgDebito.retenciones(lpgIndiceItem).fechaCertificadoRetencionNo
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.retenciones(lpgIndiceItem).fechaCertificadoRetencionNo
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.retenciones(lpgIndiceItem).fechaCertificadoRetencionNo
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        Return xlpgDebito.percepciones(lpgIndiceItem).fechaCertificadoRetencionNo
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.percepciones(lpgIndiceItem).fechaCertificadoRetencionNo
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.percepciones(lpgIndiceItem).fechaCertificadoRetencionNo
                End Select
            End If
        End Get
        Set(value As Boolean)
            ' Writing the flag leaves fechaCertificadoRetencion untouched, and the date setter
            ' does not change this flag either.
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        xlpgDebito.retenciones(lpgIndiceItem).fechaCertificadoRetencionNo = value
                    Case -1
                        'COMPRAS
                        xlpgCredito.retenciones(lpgIndiceItem).fechaCertificadoRetencionNo = value
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.retenciones(lpgIndiceItem).fechaCertificadoRetencionNo = value
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        xlpgDebito.percepciones(lpgIndiceItem).fechaCertificadoRetencionNo = value
                    Case -1
                        'COMPRAS
                        xlpgCredito.percepciones(lpgIndiceItem).fechaCertificadoRetencionNo = value
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.percepciones(lpgIndiceItem).fechaCertificadoRetencionNo = value
                End Select
            End If
        End Set
    End Property
    'nrocertificadoretencion
    Property lpgretencionnrocertificadoretencion() As String
        Get
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        ' The certificate number is numeric underneath, so leading zeros do not
                        ' survive a round trip: a value set as "000123" reads back as "123".
                        Return xlpgDebito.retenciones(lpgIndiceItem).nrocertificadoretencion.ToString()
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.retenciones(lpgIndiceItem).nrocertificadoretencion.ToString()
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.retenciones(lpgIndiceItem).nrocertificadoretencion.ToString()
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        Return xlpgDebito.percepciones(lpgIndiceItem).nrocertificadoretencion.ToString()
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.percepciones(lpgIndiceItem).nrocertificadoretencion.ToString()
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.percepciones(lpgIndiceItem).nrocertificadoretencion.ToString()
                End Select
            End If
        End Get
        Set(value As String)
            ' Blank input is stored as zero, so reading it back yields "0" rather than an empty
            ' string.
            If value = "" Then value = "0"
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        ' CLng accepts numeric text and rounds fractions to the nearest whole
                        ' number with ties to even ("12.5" gives 12, "13.5" gives 14). Non-numeric
                        ' text raises InvalidCastException, and a number beyond the Long range
                        ' raises OverflowException.
                        xlpgDebito.retenciones(lpgIndiceItem).nrocertificadoretencion = CLng(value)
                    Case -1
                        'COMPRAS
                        xlpgCredito.retenciones(lpgIndiceItem).nrocertificadoretencion = CLng(value)
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.retenciones(lpgIndiceItem).nrocertificadoretencion = CLng(value)
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        xlpgDebito.percepciones(lpgIndiceItem).nrocertificadoretencion = CLng(value)
                    Case -1
                        'COMPRAS
                        xlpgCredito.percepciones(lpgIndiceItem).nrocertificadoretencion = CLng(value)
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.percepciones(lpgIndiceItem).nrocertificadoretencion = CLng(value)
                End Select
            End If
        End Set
    End Property
    'nrocertificadoretencionNo
    Property lpgretencionnrocertificadoretencionNo() As Boolean
        Get
            ' Same cursor routing as the other retention properties; this flag is stored
            ' independently of the certificate number itself.
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        Return xlpgDebito.retenciones(lpgIndiceItem).nrocertificadoretencionNo
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.retenciones(lpgIndiceItem).nrocertificadoretencionNo
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.retenciones(lpgIndiceItem).nrocertificadoretencionNo
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        Return xlpgDebito.percepciones(lpgIndiceItem).nrocertificadoretencionNo
                    Case -1
                        'COMPRAS
                        Return xlpgCredito.percepciones(lpgIndiceItem).nrocertificadoretencionNo
                    Case Else
                        'LIQUIDACION
                        Return xlpgLiquidacion.percepciones(lpgIndiceItem).nrocertificadoretencionNo
                End Select
            End If
        End Get
        Set(value As Boolean)
            If lpgRetOPer = 0 Then
                Select Case lpgImputacion
                    Case 1
                        xlpgDebito.retenciones(lpgIndiceItem).nrocertificadoretencionNo = value
                    Case -1
                        'COMPRAS
                        xlpgCredito.retenciones(lpgIndiceItem).nrocertificadoretencionNo = value
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.retenciones(lpgIndiceItem).nrocertificadoretencionNo = value
                End Select
            Else
                Select Case lpgImputacion
                    Case 1
                        xlpgDebito.percepciones(lpgIndiceItem).nrocertificadoretencionNo = value
                    Case -1
                        'COMPRAS
                        xlpgCredito.percepciones(lpgIndiceItem).nrocertificadoretencionNo = value
                    Case Else
                        'LIQUIDACION
                        xlpgLiquidacion.percepciones(lpgIndiceItem).nrocertificadoretencionNo = value
                End Select
            End If
        End Set
    End Property

    ''' <summary>
    ''' The optional-field accessors ignore lpgRetOPer: only lpgImputacion and lpgIndiceItem pick
    ''' the opcionales entry, with unmatched imputations again going to the liquidation object.
    ''' </summary>
    Property lpgopcionCodigo() As String
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.opcionales(lpgIndiceItem).codigo
                Case -1
                    'COMPRAS
                    Return xlpgCredito.opcionales(lpgIndiceItem).codigo
                Case Else
                    'LIQUIDACION
                    Return xlpgLiquidacion.opcionales(lpgIndiceItem).codigo
            End Select
        End Get
        Set(value As String)
            Select Case lpgImputacion
                Case 1
                    xlpgDebito.opcionales(lpgIndiceItem).codigo = value
                Case -1
                    'COMPRAS
                    xlpgCredito.opcionales(lpgIndiceItem).codigo = value
                Case Else
                    'LIQUIDACION
                    xlpgLiquidacion.opcionales(lpgIndiceItem).codigo = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The certificate-adjustment accessors cover only imputations 1 and -1 and have no liquidation
    ''' branch.
    ''' </summary>
    Property lpgAjusteCertificadoCOE() As String
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.AjusteCertificados(lpgIndiceItem).coe.ToString
                Case -1
                    'COMPRAS
                    Return xlpgCredito.AjusteCertificados(lpgIndiceItem).coe.ToString
                ' Any other imputation reads as an empty string without touching an object, so
                ' callers get a blank COE rather than an exception.
                Case Else
                    Return ""
            End Select
        End Get
        Set(value As String)
            ' With no Case Else, a write under any imputation other than 1 or -1 is discarded
            ' without error, and a later read returns an empty string.
            Select Case lpgImputacion
                Case 1
                    ' This setter has no blank-to-zero step, so an empty or non-numeric string
                    ' raises InvalidCastException from CLng, unlike the retention
                    ' certificate-number setter.
                    xlpgDebito.AjusteCertificados(lpgIndiceItem).coe = CLng(value)
                Case -1
                    'COMPRAS
                    xlpgCredito.AjusteCertificados(lpgIndiceItem).coe = CLng(value)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Same two-branch pattern as the COE accessor: a blank on read and an ignored write for any
    ''' imputation other than 1 or -1.
    ''' </summary>
    Property lpgAjusteCertificadoPesoAjustado() As String
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.AjusteCertificados(lpgIndiceItem).pesoAjustado.ToString
                Case -1
                    'COMPRAS
                    Return xlpgCredito.AjusteCertificados(lpgIndiceItem).pesoAjustado.ToString
                Case Else
                    Return ""
            End Select
        End Get
        Set(value As String)
            Select Case lpgImputacion
                Case 1
                    ' CLng rounds fractional input, so "1500.5" is stored as 1500 (ties go to the
                    ' even number) and reads back as "1500".
                    xlpgDebito.AjusteCertificados(lpgIndiceItem).pesoAjustado = CLng(value)
                Case -1
                    'COMPRAS
                    xlpgCredito.AjusteCertificados(lpgIndiceItem).pesoAjustado = CLng(value)
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Uses the same opcionales routing as lpgopcionCodigo, so a code and a description written
    ''' under the same cursor land in the same entry.
    ''' </summary>
    Property lpgopcionDescripcion() As String
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.opcionales(lpgIndiceItem).descripcion
                Case -1
                    'COMPRAS
                    Return xlpgCredito.opcionales(lpgIndiceItem).descripcion
                Case Else
                    'LIQUIDACION
                    Return xlpgLiquidacion.opcionales(lpgIndiceItem).descripcion
            End Select
        End Get
        Set(value As String)
            Select Case lpgImputacion
                Case 1
                    xlpgDebito.opcionales(lpgIndiceItem).descripcion = value
                Case -1
                    'COMPRAS
                    xlpgCredito.opcionales(lpgIndiceItem).descripcion = value
                Case Else
                    'LIQUIDACION
                    xlpgLiquidacion.opcionales(lpgIndiceItem).descripcion = value
            End Select
        End Set
    End Property
    'respuesta
    ReadOnly Property lpgRespuestacodTipoAjuste() As String
        Get
            ' The response accessors ignore the imputation and retention cursors; each value comes
            ' straight from whatever lpgxRespuesta currently holds.
            Return lpgxRespuesta.codTipoAjuste
        End Get

    End Property
    ReadOnly Property lpgRespuestanumeroContrato() As String
        Get
            Return lpgxRespuesta.numeroContrato
        End Get
    End Property
    ReadOnly Property lpgRespuestacodTipoOperacion() As String
        Get
            Return lpgxRespuesta.codTipoOperacion
        End Get
    End Property
    ReadOnly Property lpgRespuestaCoe() As String
        Get
            ' Numeric response fields go through ToString with no format argument, so the caller
            ' receives the default text form of the number.
            Return lpgxRespuesta.coe.ToString
        End Get
    End Property
    ReadOnly Property lpgRespuestaptoEmision() As String
        Get
            Return lpgxRespuesta.ptoemision.ToString
        End Get
    End Property
    ReadOnly Property lpgRespuestacoeAjustado() As String
        Get
            Return lpgxRespuesta.coeAjustado.ToString
        End Get

    End Property
    ReadOnly Property lpgRespuestaEstado() As String
        Get
            Return lpgxRespuesta.estado
        End Get
    End Property
    ReadOnly Property lpgRespuestafechaLiquidacion() As String
        Get
            ' The liquidation date leaves as yyyyMMdd text, the same shape the request-side date
            ' setters parse, so it can be passed back unchanged.
            Return lpgxRespuesta.fechaLiquidacion.ToString("yyyyMMdd")
        End Get
    End Property
    ''' <summary>
    ''' Amounts and totals are passed through as Double with no rounding or formatting applied here.
    ''' </summary>
    ReadOnly Property lpgRespuestaimporteiva() As Double
        Get
            Return lpgxRespuesta.importeiva
        End Get
    End Property
    ReadOnly Property lpgRespuestanroOpComercial() As String
        Get
            Return (lpgxRespuesta.nroOpComercial.ToString)
        End Get
    End Property
    ReadOnly Property lpgRespuestanroOrden() As String
        Get
            Return (lpgxRespuesta.nroOrden.ToString)
        End Get
    End Property
    ReadOnly Property lpgRespuestaoperacionConIva() As Double
        Get
            Return lpgxRespuesta.operacionConIva
        End Get
    End Property
    ReadOnly Property lpgRespuestaprecioOperacion() As Double
        Get
            Return lpgxRespuesta.precioOperacion
        End Get
    End Property
    ReadOnly Property lpgRespuestasubtotal() As Double
        Get
            Return lpgxRespuesta.subtotal
        End Get
    End Property
    ReadOnly Property lpgRespuestatotalDeduccion() As Double
        Get
            Return lpgxRespuesta.totalDeduccion
        End Get
    End Property
    ReadOnly Property lpgRespuestatotalIvaRg230007() As Double
        Get
            Return lpgxRespuesta.totalIvaRg2300_07
        End Get

    End Property
    ReadOnly Property lpgRespuestatotalNetoAPagar() As Double
        Get
            Return lpgxRespuesta.totalNetoAPagar
        End Get

    End Property
    ReadOnly Property lpgRespuestatotalOtrasRetenciones() As Double
        Get
            Return lpgxRespuesta.totalOtrasRetenciones
        End Get

    End Property
    ReadOnly Property lpgRespuestatotalPagoSegunCondicion() As Double
        Get
            Return lpgxRespuesta.totalPagoSegunCondicion
        End Get
    End Property
    ReadOnly Property lpgRespuestatotalPesoNeto() As Double
        Get
            Return lpgxRespuesta.totalPesoNeto
        End Get

    End Property
    ReadOnly Property lpgRespuestatotalRetencion() As Double
        Get
            Return lpgxRespuesta.totalRetencion
        End Get

    End Property
    ReadOnly Property lpgRespuestatotalRetencionAfip() As Double
        Get
            Return lpgxRespuesta.totalRetencionAfip
        End Get

    End Property
    ReadOnly Property lpgRespuestaretencioensItemCantidad() As Integer
        Get
            Dim ret As Integer
            ' Returns zero when the response has no retenciones array, so a caller can loop from 0
            ' to the count minus 1 without testing for Nothing; the per-item accessors below make
            ' no such check themselves.
            If lpgxRespuesta.retenciones Is Nothing Then
                ret = 0
            Else
                ret = lpgxRespuesta.retenciones.Length
            End If
            Return ret
        End Get

    End Property
    ''' <summary>
    ''' Computes the same count from the same array as the preceding property, so either one can
    ''' bound the loop.
    ''' </summary>
    ReadOnly Property lpgRespuestaretencionesItemCantidad() As Integer
        Get
            Dim ret As Integer
            If lpgxRespuesta.retenciones Is Nothing Then
                ret = 0
            Else
                ret = lpgxRespuesta.retenciones.Length
            End If
            Return ret
        End Get

    End Property

    ''' <summary>
    ''' The per-item response accessors use lpgIndiceItem, the same cursor as the request-side
    ''' retention properties, so stepping through response items also repositions the request-side
    ''' properties. Valid indexes run from 0 to the count minus 1.
    ''' </summary>
    ReadOnly Property lpgRespuestaretencionalicuota() As Double
        Get
            Return lpgxRespuesta.retenciones(lpgIndiceItem).alicuota
        End Get
    End Property
    ReadOnly Property lpgRespuestaretencionimporteretencion() As Double
        Get
            Return lpgxRespuesta.retenciones(lpgIndiceItem).importeretencion
        End Get
    End Property
    ReadOnly Property lpgRespuestaretencionimportecertificadoretencion() As Double
        Get
            Return lpgxRespuesta.retenciones(lpgIndiceItem).importecertificadoretencion
        End Get
    End Property
    'nrocertificadoretencion
    ReadOnly Property lpgRespuestaretencionnrocertificadoretencion() As String
        Get
            ' The number is rendered with ToString, so leading zeros are not preserved.
            Return lpgxRespuesta.retenciones(lpgIndiceItem).nrocertificadoretencion.ToString
        End Get
    End Property
    ReadOnly Property lpgRespuestaretencionbaseCalculo() As Double
        Get
            Return lpgxRespuesta.retenciones(lpgIndiceItem).baseCalculo
        End Get
    End Property
    ReadOnly Property lpgRespuestaretencionfechaCertificadoRetencion() As String
        Get
            ' The response certificate date leaves as yyyyMMdd text, matching the request-side
            ' retention date property.
            Return lpgxRespuesta.retenciones(lpgIndiceItem).fechaCertificadoRetencion.ToString("yyyyMMdd")
        End Get
    End Property
    ReadOnly Property lpgRespuestaretenciondetalleAclaratorio() As String
        Get
            Return lpgxRespuesta.retenciones(lpgIndiceItem).detalleAclaratorio
        End Get
    End Property
    ReadOnly Property lpgRespuestaretencioncodigoConcepto() As String
        Get
            Return lpgxRespuesta.retenciones(lpgIndiceItem).codigoConcepto
        End Get

    End Property
    ReadOnly Property lpgRespuestadeduccionesItemCantidad() As Integer
        Get
            Dim ret As Integer
            ' Applies the same zero-for-Nothing rule as the retention count, here to deducciones.
            If lpgxRespuesta.deducciones Is Nothing Then
                ret = 0
            Else
                ret = lpgxRespuesta.deducciones.Length
            End If
            Return ret
        End Get

    End Property
    ReadOnly Property lpgRespuestadeduccionalicuota() As Double
        Get
            ' Reads the alicuotaIva member of the deduction entry, although the property name
            ' omits the Iva part.
            Return lpgxRespuesta.deducciones(lpgIndiceItem).alicuotaIva
        End Get

    End Property
    ReadOnly Property lpgRespuestadeduccionprecioPKGdiario() As Double
        Get
            Return lpgxRespuesta.deducciones(lpgIndiceItem).precioPKGdiario
        End Get

    End Property
    ReadOnly Property lpgRespuestadeduccionimporteIva() As Double
        Get
            Return lpgxRespuesta.deducciones(lpgIndiceItem).importeIva
        End Get

    End Property
    ReadOnly Property lpgRespuestadeduccionimporteDeduccion() As Double
        Get
            Return lpgxRespuesta.deducciones(lpgIndiceItem).importeDeduccion
        End Get

    End Property
    ReadOnly Property lpgRespuestadeduccioncodigoConcepto() As String
        Get
            Return lpgxRespuesta.deducciones(lpgIndiceItem).codigoConcepto
        End Get
    End Property
    ReadOnly Property lpgRespuestadeducciondetalleAclaratorio() As String
        Get
            Return lpgxRespuesta.deducciones(lpgIndiceItem).detalleAclaratorio
        End Get
    End Property
    ReadOnly Property lpgRespuestadeducciondiasAlmacenaje() As String
        Get
            ' diasAlmacenaje is exposed as text through ToString, while the other deduction
            ' amounts stay Double.
            Return lpgxRespuesta.deducciones(lpgIndiceItem).diasAlmacenaje.ToString
        End Get
    End Property
    ReadOnly Property lpgRespuestadeduccionbaseCalculo() As Double
        Get
            Return lpgxRespuesta.deducciones(lpgIndiceItem).baseCalculo
        End Get
    End Property
    ReadOnly Property lpgRespuestadeduccioncomisionGastosAdm() As Double
        Get
            Return lpgxRespuesta.deducciones(lpgIndiceItem).comisionGastosAdm
        End Get
    End Property

    'RespuestaDetalleCAEA
    Public ReadOnly Property F1RespuestaDetalleCAEAFchProceso() As String
        Get
            ' The CAEA detail accessors use IndiceItem rather than lpgIndiceItem, so this cursor
            ' is positioned independently of the retention and response cursor.
            Return aF1RespuestaDetalleCAEA(IndiceItem).FchProceso
        End Get
    End Property
    Public ReadOnly Property F1RespuestaDetalleCAEACAEA() As String
        Get
            Return aF1RespuestaDetalleCAEA(IndiceItem).CAEA
        End Get
    End Property
    Public ReadOnly Property F1RespuestaDetalleCAEAPtoVta() As Integer
        Get
            Return aF1RespuestaDetalleCAEA(IndiceItem).PtoVta
        End Get
    End Property
    Public ReadOnly Property FxRespuestaDetalleCAEANumeroPuntoventa() As Integer
        Get
            ' These accessors use a separate cursor, fxIndiceItem, over aFxRespuestaDetalleCAEA,
            ' which is distinct from the F1 CAEA detail array.
            Return aFxRespuestaDetalleCAEA(fxIndiceItem).NumeroPuntoDeventa
        End Get
    End Property

    Public ReadOnly Property FxRespuestaDetalleCAEABloqueado() As String
        Get
            Return aFxRespuestaDetalleCAEA(fxIndiceItem).Bloqueado
        End Get
    End Property
    Public ReadOnly Property FxRespuestaDetalleCAEAFechaBaja() As String
        Get
            ' Fechabaja is formatted as yyyyMMdd text, like the other date getters here.
            Return aFxRespuestaDetalleCAEA(fxIndiceItem).Fechabaja.ToString("yyyyMMdd")
        End Get
    End Property


    'Detalle 
    Public Property F1DetalleConcepto() As Integer
        Get
            ' Every voucher-detail accessor indexes aF1Detalle by indice, so indice must be set
            ' before reading or writing. Values are stored as passed, with no validation.
            Return aF1Detalle(indice).concepto
        End Get
        Set(value As Integer)
            aF1Detalle(indice).concepto = value
        End Set
    End Property
    Public Property F1DetalleDocTipo() As Integer
        Get
            Return aF1Detalle(indice).DocTipo
        End Get
        Set(value As Integer)
            aF1Detalle(indice).DocTipo = value
        End Set
    End Property
    Public Property F1DetalleDocNro() As String
        Get
            Return aF1Detalle(indice).DocNro.ToString
        End Get
        Set(value As String)
            ' DocNro is held as a number: CLng drops leading zeros and rejects non-numeric text
            ' with InvalidCastException, so "0020" is stored as 20 and reads back as "20".
            aF1Detalle(indice).DocNro = CLng(value)
        End Set
    End Property
    Public Property F1DetalleCondicionIvaReceptor() As Integer
        Get
            Return aF1Detalle(indice).condicionivareceptor
        End Get
        Set(value As Integer)
            aF1Detalle(indice).condicionivareceptor = value
        End Set
    End Property
    Public Property F1DetalleCanMisMonExt() As String
        Get
            Return aF1Detalle(indice).CanMisMonExt
        End Get
        Set(value As String)
            aF1Detalle(indice).CanMisMonExt = value
        End Set
    End Property
    Public Property F1DetalleCbteDesde() As Integer
        Get
            ' CInt raises OverflowException when the stored number falls outside the Integer
            ' range; the string-typed CbteDesdeS accessor returns the full value instead.
            Return CInt(aF1Detalle(indice).CbteDesde)
        End Get
        Set(value As Integer)
            aF1Detalle(indice).CbteDesde = value
        End Set
    End Property
    Public Property F1DetalleCbteDesdeS() As String
        Get
            ' String variant over the same CbteDesde member: it round-trips through ToString and
            ' CLng, so it handles values beyond the Integer range that F1DetalleCbteDesde cannot
            ' return.
            Return aF1Detalle(indice).CbteDesde.ToString
        End Get
        Set(value As String)
            aF1Detalle(indice).CbteDesde = CLng(value)
        End Set
    End Property
    Public Property F1DetalleCbteHasta() As Integer
        Get
            ' Same Integer-range limit as F1DetalleCbteDesde; use F1DetalleCbteHastaS for larger
            ' numbers.
            Return CInt(aF1Detalle(indice).CbteHasta)
        End Get
        Set(value As Integer)
            aF1Detalle(indice).CbteHasta = value
        End Set
    End Property
    Public Property F1DetalleCbteHastaS() As String
        Get
            Return aF1Detalle(indice).CbteHasta.ToString
        End Get
        Set(value As String)
            aF1Detalle(indice).CbteHasta = CLng(value)
        End Set
    End Property
    Public Property F1DetalleCAEA() As String
        Get
            Return aF1Detalle(indice).CAEA
        End Get
        Set(value As String)
            aF1Detalle(indice).CAEA = value
        End Set
    End Property
    Public Property F1DetalleCbteFch() As String
        Get
            ' Detail dates are kept as plain strings with no parsing or format check, unlike the
            ' retention date setter; whatever text is set is returned unchanged.
            Return aF1Detalle(indice).CbteFch
        End Get
        Set(value As String)
            aF1Detalle(indice).CbteFch = value
        End Set
    End Property
    Public Property F1DetalleCbteFchHsGen() As String
        Get
            Return aF1Detalle(indice).CbteFchHsGen
        End Get
        Set(value As String)
            aF1Detalle(indice).CbteFchHsGen = value
        End Set
    End Property
    Public Property F1DetallePeriodoAsocFchDesde() As String
        Get
            Return aF1Detalle(indice).PeriodoAsocFchDesde
        End Get
        Set(value As String)
            aF1Detalle(indice).PeriodoAsocFchDesde = value
        End Set
    End Property
    Public Property F1DetallePeriodoAsocFchHasta() As String
        Get
            Return aF1Detalle(indice).PeriodoAsocFchHasta
        End Get
        Set(value As String)
            aF1Detalle(indice).PeriodoAsocFchHasta = value
        End Set
    End Property

    Public Property F1Detalleqrtipocodigo() As String
        Get
            Return aF1Detalle(indice).qrtipocodigo
        End Get
        Set(value As String)
            aF1Detalle(indice).qrtipocodigo = value
        End Set
    End Property

    Public Property F1DetalleQRArchivo() As String
        Get
            Return aF1Detalle(indice).qrarchivo
        End Get
        Set(value As String)
            aF1Detalle(indice).qrarchivo = value
        End Set
    End Property

    Public Property F1DetalleImpTotal() As Double
        Get
            Return aF1Detalle(indice).ImpTotal
        End Get
        Set(value As Double)
            aF1Detalle(indice).ImpTotal = value
        End Set
    End Property
    Public Property F1DetalleImpTotalConc() As Double
        Get
            Return aF1Detalle(indice).ImpTotalConc
        End Get
        Set(value As Double)
            aF1Detalle(indice).ImpTotalConc = value
        End Set
    End Property
    Public Property F1DetalleImpNeto() As Double
        Get
            Return aF1Detalle(indice).ImpNeto
        End Get
        Set(value As Double)
            aF1Detalle(indice).ImpNeto = value
        End Set
    End Property
    Public Property F1DetalleImpOpEx() As Double
        Get
            Return aF1Detalle(indice).ImpOpEx
        End Get
        Set(value As Double)
            aF1Detalle(indice).ImpOpEx = value
        End Set
    End Property
    Public Property F1DetalleImpTrib() As Double
        Get
            Return aF1Detalle(indice).ImpTrib
        End Get
        Set(value As Double)
            aF1Detalle(indice).ImpTrib = value
        End Set
    End Property
    Public Property F1DetalleImpIva() As Double
        Get
            Return aF1Detalle(indice).ImpIva
        End Get
        Set(value As Double)
            aF1Detalle(indice).ImpIva = value
        End Set
    End Property
    Public Property F1DetalleFchServDesde() As String
        Get
            Return aF1Detalle(indice).FchServDesde
        End Get
        Set(value As String)
            aF1Detalle(indice).FchServDesde = value
        End Set
    End Property
    Public Property F1DetalleFchServHasta() As String
        Get
            Return aF1Detalle(indice).FchServHasta
        End Get
        Set(value As String)
            aF1Detalle(indice).FchServHasta = value
        End Set
    End Property
    Public Property F1DetalleFchVtoPago() As String
        Get
            Return aF1Detalle(indice).FchVtoPago
        End Get
        Set(value As String)
            aF1Detalle(indice).FchVtoPago = value
        End Set
    End Property
    Public Property F1DetalleMonId() As String
        Get
            Return aF1Detalle(indice).MonId
        End Get
        Set(value As String)
            aF1Detalle(indice).MonId = value
        End Set
    End Property
    Public Property F1DetalleMonIdS() As String
        Get
            ' Reads through F1DetalleMonId, so both names expose the same MonId member.
            Return F1DetalleMonId
        End Get
        Set(value As String)
            Dim value2 As String
            ' Trim removes surrounding blanks before padding, so "  7 " becomes "7"; a Nothing
            ' value raises NullReferenceException here.
            value2 = value.Trim
            ' Left-pads with zeros toward three characters, at most twice: "1" becomes "01" and
            ' then "001", "12" becomes "012", and a value already three or more characters long
            ' passes through unchanged.
            If value2.Length < 3 Then
                value2 = "0" + value2
            End If
            If value2.Length < 3 Then
                value2 = "0" + value2
            End If
            ' Writes through F1DetalleMonId, so the padded code ends up in
            ' aF1Detalle(indice).MonId.
            F1DetalleMonId = value2
        End Set
    End Property
    Public Property F1DetalleMonCotiz() As Double
        Get
            Return aF1Detalle(indice).MonCotiz
        End Get
        Set(value As Double)
            aF1Detalle(indice).MonCotiz = value
        End Set
    End Property
    Public Property F1DetalleCbtesAsocNro() As Integer
        Get
            ' The associated-voucher accessors index a two-dimensional array by (indice,
            ' IndiceItem): the first index picks the voucher detail and the second the associated
            ' entry, so both cursors must be set. CInt here overflows for numbers outside the
            ' Integer range.
            Return CInt(aF1DetalleCbtesAsoc(indice, IndiceItem).Nro)
        End Get
        Set(value As Integer)
            aF1DetalleCbtesAsoc(indice, IndiceItem).Nro = value
        End Set
    End Property
    ''' <summary>
    ''' The bcbteasociado properties are alternate names over the same aF1DetalleCbtesAsoc members
    ''' as the F1DetalleCbtesAsoc ones, so a value written through either set is visible through the
    ''' other.
    ''' </summary>
    Public Property bcbteasociadocbte_numero() As String
        Get
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).Nro.ToString
        End Get
        Set(value As String)
            ' Blank input is stored as zero instead of letting CLng raise InvalidCastException.
            If value = "" Then value = "0"
            aF1DetalleCbtesAsoc(indice, IndiceItem).Nro = CLng(value)
        End Set
    End Property
    Public Property bcbteasociadocuit() As String
        Get
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).cuit
        End Get
        Set(value As String)
            ' The CUIT stays a string, but blank input is replaced with "0" here, whereas
            ' F1DetalleCbtesAsocCUIT stores blanks unchanged.
            If value = "" Then value = "0"
            aF1DetalleCbtesAsoc(indice, IndiceItem).cuit = value
        End Set
    End Property
    Public Property bcbteasociadoFecha_cbte() As String
        Get
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).fecha
        End Get
        Set(value As String)
            aF1DetalleCbtesAsoc(indice, IndiceItem).fecha = value
        End Set
    End Property
    Public Property F1DetalleCbtesAsocCbteFch() As String
        Get
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).fecha
        End Get
        Set(value As String)
            aF1DetalleCbtesAsoc(indice, IndiceItem).fecha = value
        End Set
    End Property
    Public Property F1DetalleCbtesAsocFecha() As String
        Get
            ' Delegates to F1DetalleCbtesAsocCbteFch, so Fecha, CbteFch and
            ' bcbteasociadoFecha_cbte all address the same fecha member.
            Return F1DetalleCbtesAsocCbteFch
        End Get
        Set(value As String)
            F1DetalleCbtesAsocCbteFch = value
        End Set
    End Property
    Public Property F1DetalleCbtesAsocCUIT() As String
        Get
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).cuit
        End Get
        Set(value As String)
            aF1DetalleCbtesAsoc(indice, IndiceItem).cuit = value
        End Set
    End Property
    Public Property F1DetalleCbtesAsocNroS() As String
        Get
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).Nro.ToString
        End Get
        Set(value As String)
            ' Unlike bcbteasociadocbte_numero, this setter has no blank default, so an empty
            ' string raises InvalidCastException from CLng.
            aF1DetalleCbtesAsoc(indice, IndiceItem).Nro = CLng(value)
        End Set
    End Property

    Public Property F1DetalleCbtesAsocPtoVta() As Integer
        Get
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).PtoVta
        End Get
        Set(value As Integer)
            aF1DetalleCbtesAsoc(indice, IndiceItem).PtoVta = value
        End Set
    End Property
    'punto_vta
    Public Property bcbteasociadoPunto_vta() As Integer
        Get
            ' Uses the same PtoVta member as F1DetalleCbtesAsocPtoVta.
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).PtoVta
        End Get
        Set(value As Integer)
            aF1DetalleCbtesAsoc(indice, IndiceItem).PtoVta = value
        End Set
    End Property

    Public Property F1DetalleCbtesAsocTipo() As Integer
        Get
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).tipo
        End Get
        Set(value As Integer)
            aF1DetalleCbtesAsoc(indice, IndiceItem).tipo = value
        End Set
    End Property
    Public Property bcbteasociadoTipo_cbte() As Integer
        Get
            ' Uses the same tipo member as F1DetalleCbtesAsocTipo.
            Return aF1DetalleCbtesAsoc(indice, IndiceItem).tipo
        End Get
        Set(value As Integer)
            aF1DetalleCbtesAsoc(indice, IndiceItem).tipo = value
        End Set
    End Property
    Public Property F1DetalleTributoId() As Integer
        Get
            ' Tax entries use the same (indice, IndiceItem) addressing as associated vouchers.
            ' IndiceItem is therefore shared by the tax, associated-voucher and CAEA detail
            ' accessors and must be repositioned when switching between them.
            Return aF1DetalleTributo(indice, IndiceItem).id
        End Get
        Set(value As Integer)
            aF1DetalleTributo(indice, IndiceItem).id = value
        End Set
    End Property

    Public Property F1DetalleTributoDesc() As String
        Get
            ' The description is stored and returned as given, with no blank handling or length
            ' check.
            Return aF1DetalleTributo(indice, IndiceItem).desc
        End Get
        Set(value As String)
            aF1DetalleTributo(indice, IndiceItem).desc = value
        End Set
    End Property

End Class
