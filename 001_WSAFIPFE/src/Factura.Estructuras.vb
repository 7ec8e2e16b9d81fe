' Defines only data: structures nested in Factura plus one enum, none with methods, constructors
' or checks, so every field keeps its type's default until other members of Factura set it
' (Nothing for String, arrays and Collection, 0 for numbers, False for Boolean, Date.MinValue for
' Date). Fields declared with Dim inside a Structure are Public, so any code that can see a
' structure can read and write all of its fields. All structures are Friend except the four
' lpgEnvio ones, which are Public along with modoFiscal and expose types from the lpgAFIPTest and
' lpgAFIP namespaces. Structures copy by value, but their array and Collection fields are
' references, so a copied structure still shares those arrays and collections with the structure
' it came from.
Partial Public Class Factura

    ''' <summary>
    ''' Quantities and prices are Double, which is binary floating point. For example, 0.1 + 0.2
    ''' gives 0.30000000000000004, so totals built from these fields need rounding before they are
    ''' compared or printed.
    ''' </summary>
    Friend Structure xItem
        Dim pro_codigo As String
        Dim pro_ds As String
        Dim pro_qty As Double
        Dim pro_bonificacion As Double
        Dim pro_umed As Integer
        Dim pro_precio_uni As Double
        Dim pro_precio_item As Double
    End Structure

    ''' <summary>
    ''' Holds a line total beside its parts, but nothing here ties them together. For example, qty
    ''' 2, precio_uni 50 and imp_bonif 10 suggest 90, yet imp_total keeps whatever value is assigned
    ''' to it.
    ''' </summary>
    Friend Structure sItem
        Dim poliza As String
        Dim endoso As String
        Dim ds As String
        Dim qty As Double
        Dim precio_uni As Double
        Dim imp_bonif As Double
        Dim imp_total As Double
        Dim iva_id As Integer
        Dim imp_valor_aseg As Double
        Dim imp_moneda_vaseg As String
    End Structure

    Friend Structure xPais
        ''' <summary>
        ''' The code is kept as text, so leading zeros and non-digit characters survive.
        ''' </summary>
        Dim codigo As String
        Dim ds As String
    End Structure

    Friend Structure xPaisCuit
        ''' <summary>
        ''' cuit is a String here, so leading zeros that a numeric type would drop are kept.
        ''' </summary>
        Dim cuit As String
        Dim ds As String
    End Structure

    Friend Structure xPermisos
        ''' <summary>
        ''' id_permiso is text while dst_merc is an Integer code, so only dst_merc can be compared
        ''' numerically.
        ''' </summary>
        Dim id_permiso As String
        Dim dst_merc As Integer
    End Structure

    ''' <summary>
    ''' The validity bounds are strings. Comparing them as text orders them correctly only if every
    ''' value uses one fixed-width layout with the most significant part first.
    ''' </summary>
    Friend Structure xTipo_cbtes
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
        ''' <summary>
        ''' This is an Integer sort key, unlike bTipoDoc.orden, which is a String.
        ''' </summary>
        Dim orden As Integer
    End Structure

    ''' <summary>
    ''' Same fields as xTipo_cbtes minus orden, but it is a distinct type, so values move between
    ''' them only field by field.
    ''' </summary>
    Friend Structure bTipo_cbtes
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    ''' <summary>
    ''' Identical in shape to bTipo_cbtes, yet neither can be assigned to the other directly.
    ''' </summary>
    Friend Structure sTipo_cbtes
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    Friend Structure xTipo_expos
        ''' <summary>
        ''' The identifier is a String here, while most lookup rows in this class use an Integer id.
        ''' </summary>
        Dim tex_id As String
        Dim tex_ds As String
        Dim tex_Vig_Desde As String
        Dim tex_Vig_hasta As String
    End Structure

    Friend Structure xPtoVenta
        Dim pvo_nro As Integer
        ''' <summary>
        ''' The blocked flag and the removal date are both plain text, so any test on them is a
        ''' string comparison.
        ''' </summary>
        Dim pvo_bloqueado As String
        Dim pvo_fchbaja As String
    End Structure

    Friend Structure xMoneda
        Dim id As String
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
        ''' <summary>
        ''' The quote date and the rate are stored as text. Val always reads a period as the decimal
        ''' separator, while CDbl follows the current culture, so "1.5" can convert differently
        ''' depending on which one is used.
        ''' </summary>
        Dim Fecha_ctz As String
        Dim Mon_ctz As String
    End Structure

    ''' <summary>
    ''' Same fields as xMoneda without the quote fields, kept as a separate type.
    ''' </summary>
    Friend Structure bMoneda
        Dim id As String
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    ''' <summary>
    ''' Identical in shape to bMoneda, but a distinct type.
    ''' </summary>
    Friend Structure sMoneda
        Dim id As String
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    Friend Structure bTipoDoc
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
        ''' <summary>
        ''' This sort key is a String, so text ordering puts "10" before "9", unlike the Integer
        ''' orden in xTipo_cbtes.
        ''' </summary>
        Dim orden As String
    End Structure

    ''' <summary>
    ''' A zone lookup row keyed by an Integer id with text validity bounds.
    ''' </summary>
    Friend Structure bZonas
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    ''' <summary>
    ''' Carries two separate code strings plus a quantity, a Double unit price, a bonus amount, a
    ''' total and an iva_id code. None of these is derived from the others within the structure.
    ''' </summary>
    Friend Structure bProductoItem
        Dim pro_codigo_ncm As String
        Dim pro_codigo_sec As String
        Dim pro_ds As String
        Dim pro_qty As Double
        Dim pro_umed As Integer
        Dim pro_precio_uni As Double
        Dim imp_bonif As Double
        Dim imp_total As Double
        Dim iva_id As Integer
    End Structure

    Friend Structure bProducto
        ''' <summary>
        ''' The code is text, so separators and leading zeros in it are preserved.
        ''' </summary>
        Dim NCM_codigo As String
        Dim NCM_ds As String
        Dim NCM_nota As String
        Dim NCM_Vig_Desde As String
        Dim NCM_Vig_hasta As String
    End Structure

    Friend Structure xIncotermss
        ''' <summary>
        ''' inc_id is a String key, matched as text rather than as a number.
        ''' </summary>
        Dim inc_id As String
        Dim inc_ds As String
        Dim inc_Vig_Desde As String
        Dim inc_Vig_hasta As String
    End Structure

    ''' <summary>
    ''' Six text slots and one Integer. The shape is the same as fxDatosAdicionales, but the two are
    ''' distinct types and are not assignable to each other.
    ''' </summary>
    Friend Structure xDatosAdicionales
        Dim c1 As String
        Dim c2 As String
        Dim c3 As String
        Dim c4 As String
        Dim c5 As String
        Dim c6 As String
        Dim t1 As Integer
    End Structure

    ''' <summary>
    ''' Same shape as xUMed, yet a separate type.
    ''' </summary>
    Friend Structure bUMed
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    Friend Structure xUMed
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    ''' <summary>
    ''' Shares its fields with sTipoIva and bTipoIva, but each remains its own type.
    ''' </summary>
    Friend Structure sTipoDoc
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    Friend Structure sTipoIva
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    Friend Structure bTipoIva
        Dim id As Integer
        Dim ds As String
        Dim Vig_Desde As String
        Dim Vig_hasta As String
    End Structure

    ''' <summary>
    ''' Number and cuit are Long because an 11-digit value such as 30000000000 exceeds the Integer
    ''' limit of 2147483647.
    ''' </summary>
    Friend Structure xCmps_asoc
        Dim cbte_tipo As Integer
        Dim cbte_punto_vta As Integer
        Dim cbte_nro As Long
        ''' <summary>
        ''' fxComprobantesAsociados keeps cuit as a String instead. Converting between the two fails
        ''' on text that is not all digits.
        ''' </summary>
        Dim cuit As Long
    End Structure

    ''' <summary>
    ''' A one-field wrapper around an Integer id.
    ''' </summary>
    Friend Structure xActividades
        Dim id As Integer
    End Structure

    Friend Structure xIdioma
        Dim idi_id As String
        Dim idi_ds As String
        Dim idi_Vig_Desde As String
        Dim idi_Vig_hasta As String
    End Structure

    ''' <summary>
    ''' Every field is a String, including dates and numbers. In VB, a field still at Nothing
    ''' compares equal to "" with =, but calling a member such as Length on it throws a
    ''' NullReferenceException.
    ''' </summary>
    Friend Structure xanItem
        Dim apellido As String
        Dim cuitdestino As String
        Dim cuitorigen As String
        Dim depto As String
        Dim direccion As String
        Dim fevento As String
        Dim fechanacimiento As String
        Dim glndestino As String
        Dim glnorigen As String
        Dim gtin As String
        Dim hevento As String
        Dim idevento As String
        Dim idobrasocial As String
        Dim lote As String
        Dim localidad As String
        Dim ndocumento As String
        Dim nfactura As String
        Dim npostal As String
        Dim nremito As String
        Dim nombres As String
        Dim nroasociado As String
        Dim numero As String
        Dim numeroserial As String
        Dim piso As String
        Dim provincia As String
        Dim sexo As String
        Dim telefono As String
        Dim tipodocumento As String
        Dim vencimiento As String
    End Structure

    ''' <summary>
    ''' Pairs a code with its description, both as text.
    ''' </summary>
    Friend Structure xanError
        Dim cerror As String
        Dim derror As String
    End Structure

    ''' <summary>
    ''' The default value of any unassigned modoFiscal variable or field is 0, which is Test.
    ''' </summary>
    Public Enum modoFiscal
        Test = 0
        Fiscal = 1
    End Enum

    ''' <summary>
    ''' codigo is numeric, while codigo2 and the two date fields are text.
    ''' </summary>
    Friend Structure fxLista
        Dim codigo As Integer
        Dim descripcion As String
        Dim codigo2 As String
        Dim fecha1 As String
        Dim fecha2 As String

    End Structure

    ''' <summary>
    ''' The amounts are Double, with the same rounding behaviour as described for xItem.
    ''' CodigoCondicionIva and codigoUnidaMedida are Integer codes.
    ''' </summary>
    Friend Structure fxItems
        Dim cantidad As Double



        Dim codigo As String
        Dim CodigoCondicionIva As Integer
        Dim codigoMtx As String
        Dim codigoUnidaMedida As Integer
        Dim descripcion As String

        Dim importeItem As Double
        Dim importeBonifacion As Double
        Dim importeIva As Double
        Dim precioUnitario As Double
        Dim UnidadesMts As Integer
        ''' <summary>
        ''' A Visual Basic Collection, which stays Nothing until it is created with New. Its indexes
        ''' start at 1, so the first Add is read back with index 1.
        ''' </summary>
        Dim ccNoEspecificado As Collection
    End Structure

    Friend Structure fxComprobantesAsociados
        Dim codigoTipoComprobante As Integer
        Dim numeroComprobante As Long
        ''' <summary>
        ''' The point of sale is a Long here, while xCmps_asoc uses an Integer for the same kind of
        ''' number.
        ''' </summary>
        Dim numeroPuntoVenta As Long
        Dim cuit As String
        Dim ccNoEspecificado As Collection
    End Structure

    ''' <summary>
    ''' Holds a base amount, a code, a description and an amount. No field is computed from another,
    ''' so importe is not checked against baseImponible.
    ''' </summary>
    Friend Structure fxOtrosTributos
        Dim baseImponible As Double
        Dim codigo As Integer
        Dim descripcion As String
        Dim importe As Double
    End Structure

    ''' <summary>
    ''' A minimal code and amount pair with a Double amount.
    ''' </summary>
    Friend Structure fxSubTotalesIva
        Dim codigo As Integer
        Dim importe As Double
    End Structure

    Friend Structure fxDatosAdicionales
        Dim c1 As String
        Dim c2 As String
        Dim c3 As String
        Dim c4 As String
        Dim c5 As String
        Dim c6 As String
        Dim t1 As Integer
    End Structure

    ''' <summary>
    ''' An Integer code with its text.
    ''' </summary>
    Friend Structure fxObservacion
        Dim codigo As Integer
        Dim descripcion As String
    End Structure

    ''' <summary>
    ''' Same shape as fxError, ocError, f1Event and f1Error, all with an Integer code and a msg.
    ''' </summary>
    Friend Structure fxEvent
        Dim code As Integer
        Dim msg As String
    End Structure

    ''' <summary>
    ''' The Date fields default to Date.MinValue, so a field still equal to Date.MinValue has not
    ''' been assigned.
    ''' </summary>
    Friend Structure fxCAEA
        Dim strFxRespuestaCAEA As String
        Dim iFxRespuestaCAEAPeriodo As Integer
        Dim iFxRespuestaCAEAOrden As Integer
        Dim dFxRespuestaCAEAFechaDesde As Date
        Dim dFxRespuestaCAEAFechaHasta As Date
        Dim dFxRespuestaCAEAFechaTopeInforme As Date
        Dim dFxRespuestaCAEAFechaProceso As Date
        Dim iFxRespuestaCAEAPtoVta As Integer
    End Structure

    Friend Structure fecError
        ''' <summary>
        ''' A String code keeps "001" and "1" distinct, whereas an Integer code such as the one in
        ''' fxError would store both as 1.
        ''' </summary>
        Dim codigo As String
        Dim descripcion As String
        Dim tipo As Integer
    End Structure

    ''' <summary>
    ''' Same three fields as fecError, cpeError, rcError, tError, lspError and lpgError, each
    ''' declared as its own type.
    ''' </summary>
    Friend Structure lumError
        Dim codigo As String
        Dim descripcion As String
        Dim tipo As Integer
    End Structure

    Friend Structure cpeError
        Dim codigo As String
        Dim descripcion As String
        Dim tipo As Integer
    End Structure

    Friend Structure rcError
        Dim codigo As String
        Dim descripcion As String
        Dim tipo As Integer
    End Structure

    Friend Structure tError
        Dim codigo As String
        Dim descripcion As String
        Dim tipo As Integer
    End Structure

    Friend Structure fxError
        Dim code As Integer
        Dim msg As String
    End Structure

    ''' <summary>
    ''' Integer code and message, the same layout as fxError.
    ''' </summary>
    Friend Structure ocError
        Dim code As Integer
        Dim msg As String
    End Structure

    ''' <summary>
    ''' Like fxLista, but without the date fields.
    ''' </summary>
    Friend Structure ocLista
        Dim codigo As Integer
        Dim descripcion As String
        Dim codigo2 As String
    End Structure

    ''' <summary>
    ''' Unlike fxError, it also carries a tipo next to the Integer code.
    ''' </summary>
    Friend Structure ccError
        Dim code As Integer
        Dim msg As String
        Dim tipo As Integer
    End Structure

    ''' <summary>
    ''' Every field is text, including id and both dates.
    ''' </summary>
    Friend Structure ccLista
        Dim id As String
        Dim desc As String
        Dim cod As String
        Dim fchDesde As String
        Dim fchHasta As String
    End Structure

    ''' <summary>
    ''' opcionalItemCantidad and the Opcionales array are separate fields, so the structure does not
    ''' keep them in step.
    ''' </summary>
    Friend Structure ccPedido
        Dim fecha As String
        Dim modo As String
        Dim nro As Long
        Dim tipo As Integer
        Dim codAutorizacion As String
        Dim cuitEmisor As String
        Dim docNroReceptor As String
        Dim doctipoReceptor As String
        Dim impTotal As Double
        Dim opcionalItemCantidad As Integer
        Dim ptoVta As Integer
        ''' <summary>
        ''' Stays Nothing until it is sized with ReDim. VB takes the upper bound, so three entries
        ''' need ReDim Opcionales(2), which gives indexes 0 through 2.
        ''' </summary>
        Dim Opcionales() As ccPedidoOpcional
    End Structure

    Friend Structure ccPedidoOpcional
        Dim id As Integer
        Dim valor As String
    End Structure

    ''' <summary>
    ''' observaciones stays Nothing when nothing has filled it, so loops over it need an IsNothing
    ''' test first.
    ''' </summary>
    Friend Structure ccRespuesta
        Dim resultado As String
        Dim fchProceso As String
        Dim observaciones() As ccRespuestaObservacion
    End Structure

    Friend Structure ccRespuestaObservacion
        Dim code As Integer
        Dim msg As String
    End Structure

    Friend Structure dFamilia
        ''' <summary>
        ''' An Integer count with a text code.
        ''' </summary>
        Dim cantidad As Integer
        Dim codigo As String
    End Structure

    ''' <summary>
    ''' Both fields are text.
    ''' </summary>
    Friend Structure g1CTGControl
        Dim tipo As String
        Dim descripcion As String
    End Structure

    Friend Structure g1CTGErrores
        Dim descripcion As String
    End Structure

    ''' <summary>
    ''' Mostly text, with weights and the establishment number as Long, two Integer counters and a
    ''' Double rate. imprimeconstante defaults to False.
    ''' </summary>
    Friend Structure g1Consulta
        Dim cartaporte As String
        Dim ctg As String
        Dim estado As String
        Dim fechasolicitud As String
        Dim imprimeconstante As Boolean
        Dim pantente As String
        ''' <summary>
        ''' Long allows weights beyond the Integer limit of 2147483647.
        ''' </summary>
        Dim pesoneto As Long
        Dim fechaemision As String
        Dim fechavencimiento As String
        Dim usuariosolicitante As String
        Dim usuarioreal As String
        Dim fecharechazo As String
        Dim destino As String
        Dim destintario As String
        Dim observaciones As String
        Dim solicitante As String
        Dim fechavigenciadesde As String
        Dim fechaviigenciahasta As String
        Dim cuitcanjeador As String
        Dim cuitCorredor As String
        Dim cuitdestino As String
        Dim cuitdestintario As String
        Dim establecimiento As Long
        Dim localidadorigen As String
        Dim localidaddestino As String
        Dim especie As String
        Dim cosecha As String
        Dim cuittranportista As String
        Dim cantidadhoras As Integer
        Dim kmrecorridos As Integer
        Dim tarifaReferenciada As Double
        Dim canjeadorComoRemitenteComercial As String
        Dim remitenteComercialProductor As String
        Dim detalle As String
        Dim fechaHoraConfirmacionDefinitiva As String
        Dim turno As String
    End Structure

    ''' <summary>
    ''' The code is text here, while gEspecie and gLocalidad use Integer codes.
    ''' </summary>
    Friend Structure gCosecha
        Dim codigoCosecha As String
        Dim descripcionCosecha As String
    End Structure

    Friend Structure gEspecie
        Dim codigoEspecie As Integer
        Dim descripcionEspecie As String
    End Structure

    Friend Structure gEstablecimiento
        Dim codigo As String
    End Structure

    Friend Structure gLocalidad
        Dim codigoLocalidad As Integer
        Dim descripcionLocalidad As String
    End Structure

    ''' <summary>
    ''' codigoProvincia is an SByte, which holds -128 to 127. With VB's default overflow checking,
    ''' converting 200 into it throws an OverflowException.
    ''' </summary>
    Friend Structure gLocalidadTodas
        Dim codigoLocalidad As Integer
        Dim descripcionLocalidad As String
        Dim codigoProvincia As SByte
        Dim descripcionProvincia As String
    End Structure

    ''' <summary>
    ''' Same SByte range as gLocalidadTodas.codigoProvincia.
    ''' </summary>
    Friend Structure gProvincia
        Dim codigoProvincia As SByte
        Dim descripcionProvincia As String
    End Structure

    Friend Structure lspError
        Dim codigo As String
        Dim descripcion As String
        Dim tipo As Integer
    End Structure

    ''' <summary>
    ''' valor is a Decimal, which holds decimal fractions such as 0.1 exactly, unlike the Double
    ''' fields elsewhere.
    ''' </summary>
    Friend Structure lpgLista
        Dim codigo As String
        Dim descripcion As String
        Dim valor As Decimal
        Dim otros As String
    End Structure

    Friend Structure lpgError
        Dim codigo As String
        Dim descripcion As String
        Dim tipo As Integer
    End Structure

    Friend Structure lpgOpcion
        Dim codigo As String
        Dim descripcion As String
    End Structure

    ''' <summary>
    ''' Two Long values, with no link between them enforced.
    ''' </summary>
    Friend Structure lpgAjusteCertificado
        Dim coe As Long
        Dim pesoAjustado As Long
    End Structure

    ''' <summary>
    ''' Several values have a Boolean companion whose name adds "No". The structure does not link
    ''' each pair, so setting one field leaves its companion unchanged.
    ''' </summary>
    Friend Structure lpgCertificado
        Dim campania As Long
        Dim campaniaNo As Boolean
        Dim codLocalidadProcedencia As Long
        Dim codProvProcedencia As Long
        ''' <summary>
        ''' fechaCierre stays Date.MinValue until it is assigned.
        ''' </summary>
        Dim fechaCierre As Date
        Dim nroCertificadoDeposito As Long
        Dim pesoNeto As Long
        Dim PesoNetoTotalCertificado As Long
        Dim PesoNetoTotalCertificadoNo As Boolean
        Dim tipoCertificadoDeposito As String
    End Structure

    ''' <summary>
    ''' The Double inputs and the Decimal result differ in type. In VB, Decimal combined with Double
    ''' yields Double, so storing a product in importeretencion converts it back to Decimal.
    ''' </summary>
    Friend Structure lpgRetencion
        Dim alicuota As Double
        Dim baseCalculo As Double
        Dim baseCalculoNo As Boolean
        Dim codigoConcepto As String
        Dim detalleAclaratorio As String
        Dim fechaCertificadoRetencion As Date
        Dim fechaCertificadoRetencionNo As Boolean
        Dim importecertificadoretencion As Double
        Dim importecertificadoretencionNo As Boolean
        Dim nrocertificadoretencion As Long
        Dim nrocertificadoretencionNo As Boolean
        Dim importeretencion As Decimal
    End Structure

    ''' <summary>
    ''' Retenciones and percepciones share the lpgRetencion type. All five array fields are Nothing
    ''' until they are created with ReDim.
    ''' </summary>
    Friend Structure lpgAjuste
        Dim conceptoImporteIva0 As String
        Dim conceptoImporteIva105 As String
        Dim conceptoImporteIva21 As String
        Dim datosadicionales As String
        Dim importeAjustarIva0 As Double
        Dim importeAjustarIva105 As Double
        Dim importeAjustarIva21 As Double
        Dim importeAjustarIva0No As Boolean
        Dim importeAjustarIva105No As Boolean
        Dim importeAjustarIva21No As Boolean
        Dim diferenciaPesoNeto As Long
        Dim diferenciaPrecioFleteTn As Double
        Dim diferenciaPrecioOperacion As Double
        ''' <summary>
        ''' factor is a Double here but a Decimal in lpgLiquidacion, so copying between the two
        ''' converts the value.
        ''' </summary>
        Dim factor As Double
        Dim factorNo As Boolean
        Dim valGrado As Double
        Dim valGradoNo As Boolean
        Dim codGrado As String
        Dim retenciones() As lpgRetencion
        Dim percepciones() As lpgRetencion
        Dim deducciones() As lpgDeduccion
        Dim opcionales() As lpgOpcion
        Dim AjusteCertificados() As lpgAjusteCertificado
    End Structure

    ''' <summary>
    ''' The largest record here. It nests the certificate, retention, deduction, perception and
    ''' option arrays, each of which is Nothing until sized, and uses the same "No" companion flags.
    ''' </summary>
    Friend Structure lpgLiquidacion
        Dim actuaCorredor As String
        Dim actuaCorredorNo As Boolean
        Dim alicIvaOperacion As Double
        Dim alicIvaOperacionNo As Boolean
        Dim campaniaPPal As Long
        Dim certificados() As lpgCertificado
        Dim codGradoEnt As String
        Dim codGradoRef As String
        Dim codGrano As Long
        Dim codLocalidadProcedencia As Long
        ''' <summary>
        ''' A Short holds up to 32767, while lpgCertificado uses a Long for the same field, so
        ''' copying a larger value into this field overflows.
        ''' </summary>
        Dim codProvProcedencia As Short
        Dim codPuerto As Long
        Dim codTipoOperacion As String
        Dim comisionCorredor As Double
        Dim comisionCorredorNo As Boolean
        Dim contProteico As Double
        Dim contProteicoNo As Boolean
        Dim cuitComprador As Long
        Dim cuitCorredor As Long
        Dim cuitCorredorNo As Boolean
        Dim cuitVendedor As Long
        Dim cuitDepositante As Long
        Dim cuitDepositanteNo As Boolean
        Dim datosadicionales As String
        Dim numeroContrato As String
        Dim desPuertoLocalidad As String
        Dim esCanje As String
        Dim esCanjeNo As Boolean
        Dim esLiquidacionPropia As String
        Dim esLiquidacionPropiaNo As Boolean
        Dim factorEnt As Double
        Dim factorEntNo As Boolean
        Dim fechaPrecioOperacion As Date
        Dim liquidaCorredor As String
        Dim nroActComprador As Long
        Dim nroIngBrutoComprador As Long
        Dim nroIngBrutoCorredor As Long
        Dim nroIngBrutoCorredorNo As Boolean
        Dim nroIngBrutoDepositante As Long
        Dim nroIngBrutoDepositanteNo As Boolean
        Dim nroIngBrutoVendedor As Long
        Dim nroPlanta As Integer
        Dim nroPlantaNo As Boolean
        Dim tipoCertificado As String
        Dim titularGrano As String
        Dim nroOrden As Long
        Dim opcionales() As lpgOpcion
        Dim precioFleteTn As Double
        Dim precioRefTn As Double
        Dim valGradoEnt As Double
        Dim valGradoEntNo As Boolean
        Dim codtipoauste As String
        Dim coeajustado As Long
        Dim factor As Decimal
        Dim factorNo As Boolean
        Dim preciooperacion As Decimal
        Dim totalpesonneto As Long
        Dim valgrado As Decimal
        Dim valgradoNo As Boolean
        Dim pesonetoSinCertificado As Long
        ''' <summary>
        ''' An Integer, unlike the Long weights around it.
        ''' </summary>
        Dim pesonetoFactor As Integer
        Dim pesonetoSinCertificadoNo As Boolean
        Dim codLocalidadProcedenciaSinCertificado As Long
        Dim codProvProcedenciaSinCertificado As Short
        Dim codLocalidadProcedenciaSinCertificadoNo As Boolean
        Dim codProvProcedenciaSinCertificadoNo As Boolean
        Dim ptoEmision As Long
        Dim retenciones() As lpgRetencion
        Dim deducciones() As lpgDeduccion
        Dim percepciones() As lpgRetencion
        Dim imputacion As Integer
        Dim RetOPer As Integer
        ''' <summary>
        ''' These counters are independent of the lengths of the arrays above them.
        ''' </summary>
        Dim debitoItemcantidad As Integer
        Dim creditoItemcantidad As Integer
        Dim detallededucciones As String
        Dim importededucciones As Double
        Dim estado As String
        Dim tipoajuste As String
        Dim FusionnroActividad As Long
        Dim FusionnroIngBrutos As Long
    End Structure

    ''' <summary>
    ''' Monetary inputs are Double and the results are Decimal, with the same "No" flags as
    ''' lpgRetencion.
    ''' </summary>
    Friend Structure lpgDeduccion
        Dim alicuotaIva As Double
        Dim baseCalculo As Double
        Dim baseCalculoNo As Boolean
        Dim codigoConcepto As String
        Dim comisionGastosAdm As Double
        Dim comisionGastosAdmNo As Boolean
        Dim detalleAclaratorio As String
        Dim diasAlmacenaje As Long
        Dim diasAlmacenajeNo As Boolean
        Dim precioPKGdiario As Double
        Dim precioPKGdiarioNo As Boolean
        Dim importeIva As Decimal
        Dim importeDeduccion As Decimal
    End Structure

    ''' <summary>
    ''' The totals are Decimal. The deducciones and retenciones arrays reuse the input types, so
    ''' they start as Nothing when empty.
    ''' </summary>
    Friend Structure lpgRespuesta
        Dim codTipoAjuste As String
        Dim codTipoOperacion As String
        Dim coe As Long
        Dim coeAjustado As Long
        Dim estado As String
        Dim fechaLiquidacion As Date
        Dim importeiva As Decimal
        Dim nroOpComercial As Long
        Dim nroOrden As Long
        Dim operacionConIva As Decimal
        Dim precioOperacion As Decimal
        Dim subtotal As Decimal
        Dim totalDeduccion As Decimal
        Dim totalIvaRg2300_07 As Decimal
        Dim totalNetoAPagar As Decimal
        Dim totalOtrasRetenciones As Decimal
        Dim totalPagoSegunCondicion As Decimal
        Dim totalPesoNeto As Decimal
        Dim totalRetencion As Decimal
        Dim totalRetencionAfip As Decimal
        Dim ptoemision As Long
        Dim numeroContrato As String
        Dim deducciones() As lpgDeduccion
        Dim retenciones() As lpgRetencion
    End Structure

    ''' <summary>
    ''' A Public structure whose fields are all lpgAFIPTest types. lpgEnvioReal has the same field
    ''' names typed from lpgAFIP, and because these are distinct types, values cannot be assigned
    ''' across them.
    ''' </summary>
    Public Structure lpgEnvio
        Dim liquidacion As lpgAFIPTest.LpgLiquidacionBaseType
        Dim retenciones() As lpgAFIPTest.LpgRetencionType
        Dim deducciones() As lpgAFIPTest.LpgDeduccionType
        Dim percepciones() As lpgAFIPTest.LpgPercepcionType
    End Structure

    ''' <summary>
    ''' Holds retenciones and deducciones arrays, with certificados typed as
    ''' lpgAFIP.LpgCertPesoAjusteType.
    ''' </summary>
    Public Structure lpgEnvioAjuste
        Dim retenciones() As lpgAFIPTest.LpgRetencionType
        Dim deducciones() As lpgAFIPTest.LpgDeduccionType
        Dim certificados() As lpgAFIP.LpgCertPesoAjusteType
    End Structure

    ''' <summary>
    ''' All three arrays use lpgAFIP types.
    ''' </summary>
    Public Structure lpgEnvioAjusteReal
        Dim retenciones() As lpgAFIP.LpgRetencionType
        Dim deducciones() As lpgAFIP.LpgDeduccionType
        Dim certificados() As lpgAFIP.LpgCertPesoAjusteType
    End Structure

    ''' <summary>
    ''' The same layout as lpgEnvio, but with lpgAFIP types.
    ''' </summary>
    Public Structure lpgEnvioReal
        Dim liquidacion As lpgAFIP.LpgLiquidacionBaseType
        Dim retenciones() As lpgAFIP.LpgRetencionType
        Dim deducciones() As lpgAFIP.LpgDeduccionType
        Dim percepciones() As lpgAFIP.LpgPercepcionType
    End Structure

#Region "Electronica"

    Friend Structure f1Event
        Dim code As Integer
        Dim msg As String
    End Structure

    Friend Structure f1Error
        Dim code As Integer
        Dim msg As String
    End Structure

    ''' <summary>
    ''' The validity bounds are text, as in the other f1 lookup rows.
    ''' </summary>
    Friend Structure f1TiposCbte
        Dim id As Integer
        Dim desc As String
        Dim fchDesde As String
        Dim fchHasta As String
    End Structure

    ''' <summary>
    ''' A sort order and a class string sit next to the Integer id.
    ''' </summary>
    Friend Structure f1TipoActividad
        Dim id As Integer
        Dim desc As String
        Dim orden As Integer
        Dim clase As String
    End Structure

    ''' <summary>
    ''' EmisionTipo, Bloqueado and fchBaja are all held as text.
    ''' </summary>
    Friend Structure f1PtosVenta
        Dim nro As Integer
        Dim EmisionTipo As String
        Dim Bloqueado As String
        Dim fchBaja As String
    End Structure

    Friend Structure f1TiposConcepto
        Dim id As Integer
        Dim desc As String
        Dim fchDesde As String
        Dim fchHasta As String
    End Structure

    Friend Structure f1TiposDoc
        Dim id As Integer
        Dim desc As String
        Dim fchDesde As String
        Dim fchHasta As String
    End Structure

    Friend Structure f1TiposIva
        Dim id As Integer
        Dim desc As String
        Dim fchDesde As String
        Dim fchHasta As String
    End Structure

    Friend Structure f1TiposOpcional
        Dim id As Integer
        Dim desc As String
        Dim fchDesde As String
        Dim fchHasta As String
    End Structure

    Friend Structure f1TiposTributo
        Dim id As Integer
        Dim desc As String
        Dim fchDesde As String
        Dim fchHasta As String
    End Structure

    ''' <summary>
    ''' This id is a String, while the other f1 lookup rows use an Integer id.
    ''' </summary>
    Friend Structure f1TiposMoneda
        Dim id As String
        Dim desc As String
        Dim fchDesde As String
        Dim fchHasta As String
    End Structure

#End Region

End Class
