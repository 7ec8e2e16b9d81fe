' Groups, inside the partial Factura class, the data types of an invoicing component: license and
' permission records, connection settings, code enumerations and Friend structures laid out as
' request and response rows. The only logic is SCSeguridad.DesEmpaquetarString, which splits a
' packed string into a payload and a fixed 1368-character tail, derives a key from the tail with
' GenerarClave and passes payload and key to DesComprimir. Failures are not thrown to the caller;
' they are recorded in two instance fields that each call resets first, so the caller reads them
' right after the call. The other classes are get/set properties over private fields with no
' validation.
Imports System.ServiceModel
Imports System.Web.Services

Partial Public Class Factura

    Partial Public Class SCActivador
#Region "Seguridad"
        ''' <summary>
        ''' Clase te seguridad
        ''' </summary>
        Partial Friend Class SCSeguridad
            ''' <summary>
            ''' Error state of the last DesEmpaquetarString call on this object: 0 and an empty
            ''' message on success, 10 and the exception text on any failure. A later call on the
            ''' same object overwrites both, so read them before calling again.
            ''' </summary>
            Private iUltimoNumeroError As Integer
            Private strUltimoMensajeError As String

            ''' <summary>
            ''' DesEmpaquetarString
            ''' </summary>
            Public Function DesEmpaquetarString(ByVal strTexto As String) As String

                ' Starts as an empty string, so a failed call returns "" rather than Nothing.
                Dim strResultado As String = ""
                Dim strCodigoCadena As String = ""
                Dim strRecibido As String = ""
                Dim strClave As String = ""
                Dim strMiDato As String = ""

                ' Reset before the work so that a successful call clears an error left by an
                ' earlier one.
                iUltimoNumeroError = 0
                strUltimoMensajeError = ""
                ' Exceptions from the split, the key step and the decompression all land in the
                ' single Catch below, so only the message text tells these stages apart.
                Try
                    strCodigoCadena = strTexto
                    ' Everything except the last 1368 characters is the payload. Example: a
                    ' 1400-character input gives a 32-character payload here and a 1368-character
                    ' tail on the next line, and an input of exactly 1368 characters gives an
                    ' empty payload. A shorter input makes the length negative, so Substring
                    ' throws ArgumentOutOfRangeException. A Nothing input throws
                    ' NullReferenceException on Length. Both end in the Catch.
                    strMiDato = strCodigoCadena.Substring(0, (strCodigoCadena.Length - 1368))
                    strRecibido = strCodigoCadena.Substring(strCodigoCadena.Length - 1368, 1368)
                    ' The key is derived from the tail alone and must exist before DesComprimir
                    ' runs, so these two calls cannot swap order.
                    strClave = GenerarClave(strRecibido)
                    ' DesComprimir receives only the payload; the tail reaches it only through the
                    ' key.
                    strResultado = DesComprimir(strMiDato, strClave)

                Catch ex As Exception
                    ' Code 10 marks every failure of this method. Because the result is then "",
                    ' the caller must check this field to tell a failure from an empty result.
                    iUltimoNumeroError = 10
                    strUltimoMensajeError = ex.Message
                End Try

                Return strResultado

            End Function
        End Class
#End Region

    End Class

    ''' <summary>
    ''' License record with Date-typed dates and Integer counters. SCLicenciaJava holds the same
    ''' dates as strings, so moving values between the two needs explicit parsing and formatting.
    ''' </summary>
    Public Class SClicencia

        Private strCodigo As String
        Private strDatos As String
        ''' <summary>
        ''' Date fields hold Date.MinValue until set, which cannot be told apart from a deliberately
        ''' assigned minimum.
        ''' </summary>
        Private dFecha As Date
        Private dHasta As Date
        ''' <summary>
        ''' Counters start at 0. No setter checks that Usado stays within Limite or that any value
        ''' is non-negative.
        ''' </summary>
        Private iValor As Integer
        Private iLimite As Integer
        Private iUsado As Integer


        Public Property Usado As Integer
            Get
                Return iUsado
            End Get
            Set(ByVal value As Integer)
                iUsado = value
            End Set
        End Property

        Public Property Limite As Integer
            Get
                Return iLimite
            End Get
            Set(ByVal value As Integer)
                iLimite = value
            End Set
        End Property

        Public Property valor As Integer
            Get
                Return iValor
            End Get
            Set(ByVal value As Integer)
                iValor = value
            End Set
        End Property

        Public Property Hasta As Date
            Get
                Return dHasta
            End Get
            Set(ByVal value As Date)
                dHasta = value
            End Set
        End Property

        Public Property Fecha As Date
            Get
                Return dFecha
            End Get
            Set(ByVal value As Date)
                dFecha = value
            End Set
        End Property

        Public Property Datos As String
            Get
                Return strDatos
            End Get
            Set(ByVal value As String)
                strDatos = value
            End Set
        End Property

        Public Property Codigo As String
            Get
                Return strCodigo
            End Get
            Set(ByVal value As String)
                strCodigo = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' String-based counterpart of SClicencia with lower-case property names and extra text fields
    ''' for signature, script and version data. Its fecha and hasta keep whatever text the setter
    ''' received, with no format check.
    ''' </summary>
    Public Class SCLicenciaJava
        Public Property source As String
            Get
                Return strsource
            End Get
            Set(value As String)
                strsource = value
            End Set
        End Property

        ''' <summary>
        ''' Declared among the properties rather than with the fields below. VB accepts fields
        ''' anywhere in a class, so this placement has no effect.
        ''' </summary>
        Private strfirma As String
        Public Property script As String
            Get
                Return strscript
            End Get
            Set(value As String)
                strscript = value
            End Set
        End Property

        Public Property version As String
            Get
                Return strversion
            End Get
            Set(value As String)
                strversion = value
            End Set
        End Property

        Public Property creacion As String
            Get
                Return strcreacion
            End Get
            Set(value As String)
                strcreacion = value
            End Set
        End Property

        Public Property motor As String
            Get
                Return strmotor
            End Get
            Set(value As String)
                strmotor = value
            End Set
        End Property

        Public Property midato As String
            Get
                Return strmiDato
            End Get
            Set(value As String)
                strmiDato = value
            End Set
        End Property


        ''' <summary>
        ''' Every backing field starts as Nothing (strings) or 0 (integers) until its setter runs.
        ''' </summary>
        Private strcodigo As String
        Private strDatos As String
        Private strFecha As String
        Private strHasta As String
        Private nValor As Integer
        Private nLimite As Integer
        Private nUsado As Integer
        Private strmiDato As String
        Private strmotor As String
        Private strcreacion As String
        Private strversion As String
        Private strscript As String
        Private strsource As String

        Public Property usado As Integer
            Get
                Return nUsado
            End Get
            Set(ByVal value As Integer)
                nUsado = value
            End Set
        End Property

        Public Property limite As Integer
            Get
                Return nLimite
            End Get
            Set(ByVal value As Integer)
                nLimite = value
            End Set
        End Property

        Public Property valor As Integer
            Get
                Return nValor
            End Get
            Set(ByVal value As Integer)
                nValor = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the Date properties of SClicencia, this is plain text, so an assignment triggers
        ''' no parsing or range check.
        ''' </summary>
        Public Property hasta As String
            Get
                Return strHasta
            End Get
            Set(ByVal value As String)
                strHasta = value
            End Set
        End Property


        Public Property fecha As String
            Get
                Return strFecha
            End Get
            Set(ByVal value As String)
                strFecha = value
            End Set
        End Property

        Public Property datos As String
            Get
                Return strDatos
            End Get
            Set(ByVal value As String)
                strDatos = value
            End Set
        End Property

        Public Property firma As String
            Get
                Return strfirma
            End Get
            Set(ByVal value As String)
                strfirma = value
            End Set
        End Property

        Public Property codigo As String
            Get
                Return strcodigo
            End Get
            Set(ByVal value As String)
                strcodigo = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Keeps four string settings together. Each value, including PassWord, is stored exactly as
    ''' given and is Nothing until set.
    ''' </summary>
    Public Class SCConexion
        Private strMail As String
        Private strPassWord As String
        Private strDocumento As String
        Private strHoja As String

        Public Property Mail() As String
            Get
                Return strMail
            End Get
            Set(ByVal value As String)
                strMail = value
            End Set
        End Property
        Public Property PassWord() As String
            Get
                Return strPassWord
            End Get
            Set(ByVal value As String)
                strPassWord = value
            End Set
        End Property
        Public Property Documento() As String
            Get
                Return strDocumento
            End Get
            Set(ByVal value As String)
                strDocumento = value
            End Set
        End Property

        Public Property Hoja() As String
            Get
                Return strHoja
            End Get
            Set(ByVal value As String)
                strHoja = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Carries the same counters as SClicencia, but Hasta and Fecha are strings. Valor, Limite and
    ''' Usado accept any Integer, and nothing relates Usado to Limite.
    ''' </summary>
    Public Class SCPermisos
        ''' <summary>
        ''' Codigo
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Public Property Codigo() As String
            Get
                Return strCodigo
            End Get
            Set(ByVal value As String)
                strCodigo = value
            End Set
        End Property
        ''' <summary>
        ''' Maximo de valor por mes
        ''' </summary>
        ''' <value>Integer</value>
        ''' <returns>Integer</returns>
        Public Property Valor() As Integer
            Get
                Return iValor
            End Get
            Set(ByVal value As Integer)
                iValor = value
            End Set
        End Property
        ''' <summary>
        ''' vencimiento
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Public Property Hasta() As String
            Get
                Return strHasta
            End Get
            Set(ByVal value As String)
                strHasta = value
            End Set
        End Property
        ''' <summary>
        ''' Fecha permiso
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Public Property Fecha() As String
            Get
                Return strFecha
            End Get
            Set(ByVal value As String)
                strFecha = value
            End Set
        End Property
        ''' <summary>
        ''' Limite de documentos
        ''' </summary>
        ''' <value>Integer</value>
        ''' <returns>Integer</returns>
        Public Property Limite() As Integer
            Get
                Return ilimite
            End Get
            Set(ByVal value As Integer)
                ilimite = value
            End Set
        End Property
        ''' <summary>
        ''' Usados
        ''' </summary>
        ''' <value>Integer</value>
        ''' <returns>Integer</returns>
        Public Property Usado() As Integer
            Get
                Return iusado
            End Get
            Set(ByVal value As Integer)
                iusado = value
            End Set
        End Property

        Private strCodigo As String ' Codigo de permiso
        Private iValor As Integer   ' Maximo de valor por mes
        Private strHasta As String  ' vencimient
        Private strFecha As String  ' Fecha permiso
        Private ilimite As Integer  ' Limite de documentos
        Private iusado As Integer   ' Usados
    End Class


#Region "NO USADOS"

    ''' <summary>
    ''' Underlying values are explicit. No member has the value 8, so CType(8, Provincia) gives an
    ''' unnamed value whose ToString returns "8".
    ''' </summary>
    Public Enum Provincia
        CapitalFederal = 1
        BuenosAires = 2
        Catamarca = 3
        Cordoba = 4
        Corrientes = 5
        Chaco = 6
        Chubut = 7
        Formosa = 9
        Jujuy = 10
        LaPampa = 11
        LaRioja = 12
        Mendoza = 13
        Misiones = 14
        Neuquen = 15
        RioNegro = 16
        Salta = 17
        SanJuan = 18
        SanLuis = 19
        SantaCruz = 20
        SantaFe = 21
        SantiagoDelEstero = 22
        TierraDelFuedo = 23
        Tucuman = 24
    End Enum

    ''' <summary>
    ''' Values run from 1 to 11 with no zero member, so an unassigned variable of this type reads as
    ''' 0, which has no name.
    ''' </summary>
    Public Enum TipoReponsable
        ResponsableInscripto = 1
        ResponsableNoInscripto = 2
        NoResponsable = 3
        Exento = 4
        ConsumidorFinal = 5
        Monotributo = 6
        SinCategoria = 7
        Importador = 8
        ClienteExterior = 9
        Liberado = 10
        ResponsableInscriptoPercepcion = 11
    End Enum

    ''' <summary>
    ''' Values are explicit, non-contiguous and not in ascending order (Pasaporte = 94 comes after
    ''' DNI = 96). No member is 0, so a TipoDocumento field left unassigned, such as
    ''' FEDetalle.tipo_doc, holds an unnamed value.
    ''' </summary>
    Public Enum TipoDocumento
        CUIT = 80
        CUIL = 86
        CDI = 87
        LE = 89
        LC = 90
        CIExtranjera = 91
        DNI = 96
        Pasaporte = 94
        SinIdentificacionGlobalDiario = 99
    End Enum
#End Region

    ''' <summary>
    ''' Codigo del tipo de moneda de una factura
    ''' </summary>
    Public Enum Moneda
        ''' <summary>
        ''' Peso is 0, the default of every Moneda variable, so an unset currency reads as Peso
        ''' instead of failing.
        ''' </summary>
        Dolar = 2
        Real = 12
        Euro = 60
        Peso = 0
    End Enum
    ''' <summary>
    ''' Tipos de comporbante aceptados para facturacion
    ''' </summary>
    Public Enum TipoComprobante
        ''' <summary>
        ''' Codes have gaps (17 and 18, and 23 to 29, are absent) and there is no 0, so a
        ''' TipoComprobante field left at its default holds an unnamed value.
        ''' </summary>
        FacturaA = 1
        NotaDebitoA = 2
        NotaCreditoA = 3
        ReciboA = 4
        NotaVentaContado = 5
        FacturaB = 6
        NotaDebitoB = 7
        NotaCreditoB = 8
        ReciboB = 9
        NotaVentaContadoB = 10
        FacturaC = 11
        NotaDebitoC = 12
        NotaCreditoC = 13
        DocumentoAduanero = 14
        ReciboC = 15
        NotaVentaContadoC = 16
        FacturaEmportacion = 19
        NotaDebitoExterior = 20
        NotaCreditoExterior = 21
        FacturaExportacion855 = 22
        FacturaCompraBiendeUso = 30
        NotaDebitoEquivalente3419 = 37
        NotaCreditoEquivalente3419 = 38
        CuentaVentaLiquidoProductoA = 60
        CuentaVentaLiquidoProductoB = 61
        CuentaVentaLiquidoProductoC = 62
        LiquidacionA = 63
        LiquidacionB = 64
        LiquidacionC = 65
        CierreZ = 80
        TiquetFacturaA = 81
        TiquetFacturaB = 82
        FacturaServicioPublico = 91
        AjusteIncrementoDebitoFiscal = 92
        AjusteDecrementoDebitoFiscal = 93
        AjusteIncrementoCreditoFiscal = 94
        AjusteDecrementoCreditoFiscal = 95
    End Enum


    ''' <summary>
    ''' Codigo de Unidad de producto o servicio
    ''' </summary>
    Public Enum Unidad
        ''' <summary>
        ''' Codes are sparse: 1 to 7, 14 to 17, 20, 27, 62, 63, 98 and 99. With no 0 member, the
        ''' default value is unnamed.
        ''' </summary>
        Kg = 1
        Mt = 2
        M2 = 3
        M3 = 4
        L = 5
        KW = 6
        U = 7
        Gr = 14
        mm = 15
        mm3 = 16
        Km = 17
        cm = 20
        cm3 = 27
        pack = 62
        horma = 63
        otras = 98
        bonificacion = 99
    End Enum

    ''' <summary>
    ''' Friend value type: it is visible only inside this assembly and is copied on assignment, so
    ''' changing a local copy does not change the original.
    ''' </summary>
    Friend Structure FxDetalleRespuestaCAEA
        Public NumeroPuntoDeventa As Integer
        Public Bloqueado As String
        ''' <summary>
        ''' Stays at Date.MinValue when the structure is created without setting it.
        ''' </summary>
        Public Fechabaja As Date
    End Structure

    ''' <summary>
    ''' Clase Interna
    ''' Campos para solicitud de CAEA
    ''' </summary>
    Friend Structure F1DetalleRespuestaCAEA
        ''' <summary>
        ''' FchProceso is text, unlike the Date field Fechabaja, so no date check occurs on
        ''' assignment.
        ''' </summary>
        Public CAEA As String
        Public FchProceso As String
        Public PtoVta As Integer

    End Structure
    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string respuesta
    ''' del comprobante autorizado
    ''' </summary>
    Friend Structure FEDetalleRespuesta
        ''' <summary>
        ''' Repeats every field of FEDetalle with the same types and adds resultado, cae, fecha_vto
        ''' and motivo, so a request row can be copied into it field by field.
        ''' </summary>
        Public tipo_doc As TipoDocumento     ' codigo de tipo de documento
        Public nro_doc As Long              ' numero de documento
        Public tipo_cbte As TipoComprobante    ' tipo
        Public punto_vta As Integer         ' punto de venta
        Public cbt_desde As Long
        Public cbt_hasta As Long
        ''' <summary>
        ''' Amounts are Double, so binary rounding applies. A value such as 0.1 is not stored
        ''' exactly, so round sums before comparing or formatting them.
        ''' </summary>
        Public imp_total As Double          ' importe total
        Public imp_tot_conc As Double
        Public imp_neto As Double
        Public impto_liq As Double
        Public impto_liq_rni As Double
        Public imp_op_ex As Double
        Public resultado As String           ' resultado cae (A o R)
        Public cae As String                 ' numero 
        Public fecha_cbte As String         ' fecha
        Public fecha_vto As String           ' vencimineto
        Public motivo As String             ' observaciones
        Public fecha_serv_desde As String   ' servicio desde
        Public fecha_serv_hasta As String   ' servicio hasta
        Public fecha_venc_pago As String
    End Structure

    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string enviado 
    ''' al WEB SERVICE
    ''' </summary>
    Friend Structure FEDetalle
        ''' <summary>
        ''' Dates are carried as strings, so the code that fills this structure decides their
        ''' format. Field types match FEDetalleRespuesta one to one.
        ''' </summary>
        Public tipo_doc As TipoDocumento     ' codigo de tipo de documento
        Public nro_doc As Long              ' numero de documento
        Public tipo_cbte As TipoComprobante    ' tipo
        Public punto_vta As Integer         ' punto de venta
        Public cbt_desde As Long
        Public cbt_hasta As Long
        Public imp_total As Double          ' importe total
        Public imp_tot_conc As Double
        Public imp_neto As Double
        Public impto_liq As Double
        Public impto_liq_rni As Double
        Public imp_op_ex As Double
        Public fecha_serv_desde As String   ' servicio desde
        Public fecha_serv_hasta As String   ' servicio hasta
        Public fecha_venc_pago As String    ' vencimiento de pago
        Public fecha_cbte As String         ' fecha
    End Structure
    ''' <summary>
    ''' Clase Interna
    ''' Campos para sacar los datos del string
    ''' recibido del web Service 
    ''' </summary>
    Friend Structure F1DetalleRespuestaObs
        ''' <summary>
        ''' Pairs a numeric code with its message text. code defaults to 0 and msg to Nothing.
        ''' </summary>
        Public code As Integer
        Public msg As String
    End Structure
    Friend Structure F1DetalleRespuesta

        Public concepto As Integer
        Public DocTipo As Integer
        ''' <summary>
        ''' CbteDesde and CbteHasta are Integer here but Long in F1Detalle. Copying a value above
        ''' 2,147,483,647 from a request into this structure needs a narrowing conversion that
        ''' throws OverflowException.
        ''' </summary>
        Public CbteDesde As Integer
        Public CbteHasta As Integer
        Public Resultado As String
        Public CAE As String
        Public CbteFch As String
        Public CAEFchVto As String
        ''' <summary>
        ''' DocNro is Long, as in F1Detalle. DocTipo is a plain Integer here rather than the
        ''' TipoDocumento enum used by FEDetalle.
        ''' </summary>
        Public DocNro As Long
        Public ObservacionItemCantidad As Integer
        Public CAEA As String
        Public CodAutorizacion As String
        Public EmisionTipo As String      ' Tipo de emision CAE|CAEA
        Public CanMisMonExt As String     ' comporobante extranjero A|I
        Public condicionivareceptor As Integer

    End Structure

    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string enviado 
    ''' al WEB SERVICE
    ''' </summary>
    Friend Structure F1Detalle

        ''' <summary>
        ''' Unlike FEDetalle, the document type is a plain Integer, so any number is accepted
        ''' without an enum conversion.
        ''' </summary>
        Public concepto As Integer        ' concepto
        Public DocTipo As Integer         ' codigo de tipo de documento
        Public DocNro As Long             ' numero de documento
        Public CbteDesde As Long
        Public CbteHasta As Long
        Public CbteFch As String
        ''' <summary>
        ''' Amounts are Double. No field here enforces that ImpTotal equals the sum of the other
        ''' amounts.
        ''' </summary>
        Public ImpTotal As Double
        Public ImpTotalConc As Double
        Public ImpNeto As Double
        Public ImpOpEx As Double
        Public ImpTrib As Double
        Public ImpIva As Double
        Public FchServDesde As String     ' servicio desde
        Public FchServHasta As String     ' servicio hasta
        Public FchVtoPago As String
        Public MonId As String
        ''' <summary>
        ''' MonCotiz is 0 and MonId is Nothing until set.
        ''' </summary>
        Public MonCotiz As Double
        ''' <summary>
        ''' These counts stand alone. Nothing in this structure ties them to instances of
        ''' F1DetalleIva, F1DetalleTributo or the other item structures, so keeping a count in line
        ''' with its items is up to the code that fills it.
        ''' </summary>
        Public CbtesAsocItemCantidad As Integer
        Public TributoItemCantidad As Integer
        Public IvaItemCantidad As Integer
        Public CompradorItemCantidad As Integer
        Public OpcionalItemCantidad As Integer
        Public ActividadItemCantidad As Integer

        Public CAEA As String
        Public CbteFchHsGen As String
        Public PeriodoAsocFchDesde As String
        Public PeriodoAsocFchHasta As String
        Public qrarchivo As String
        Public qrtipocodigo As String
        ''' <summary>
        ''' The only numeric field among the three qr fields; it defaults to 0.
        ''' </summary>
        Public qrversion As Integer

        ''' <summary>
        ''' A plain Integer here and in F1DetalleRespuesta, so no enum range applies to it.
        ''' </summary>
        Public condicionivareceptor As Integer
        Public CanMisMonExt As String      ' comporobante extranjero A|I
    End Structure
    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string enviado 
    ''' al WEB SERVICE
    ''' </summary>
    Friend Structure F1DetalleIva

        Public id As Integer              '  tipo de iva
        ''' <summary>
        ''' Nothing in this structure computes Importe from BaseImp; both values are stored as
        ''' given.
        ''' </summary>
        Public BaseImp As Double          ' base imponible
        Public Importe As Double          ' importa de iva

    End Structure

    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string enviado 
    ''' al WEB SERVICE
    ''' </summary>
    Friend Structure F1DetalleTributo

        Public id As Integer
        Public desc As String
        Public BaseImp As Double
        ''' <summary>
        ''' Alic is a Double held alongside BaseImp and Importe, and no computation links the three
        ''' here.
        ''' </summary>
        Public Alic As Double
        Public Importe As Double

    End Structure
    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string enviado 
    ''' al WEB SERVICE
    ''' </summary>
    Friend Structure F1DetalleComprador

        Public DocNro As Long
        Public DocTipo As Integer
        ''' <summary>
        ''' A Double share for each buyer. Nothing here limits it to 0 to 100 or requires the shares
        ''' of several buyers to add up.
        ''' </summary>
        Public Porcentaje As Double

    End Structure

    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string enviado 
    ''' al WEB SERVICE
    ''' </summary>
    Friend Structure F1DetalleOpcional

        ''' <summary>
        ''' Both id and valor are strings, so the caller must format any numeric option as text.
        ''' </summary>
        Public id As String
        Public valor As String

    End Structure
    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string enviado 
    ''' al WEB SERVICE
    ''' </summary>
    Friend Structure F1DetalleActividad

        ''' <summary>
        ''' The id is Long, wider than the Integer ids of the VAT and tribute items.
        ''' </summary>
        Public id As Long

    End Structure

    ''' <summary>
    ''' Clase Interna
    ''' Campos para el string enviado 
    ''' al WEB SERVICE
    ''' </summary>
    Friend Structure F1DetalleCbtesAsoc

        ''' <summary>
        ''' tipo and PtoVta are Integer and Nro is Long, the same width F1Detalle uses for voucher
        ''' numbers. cuit and fecha are kept as unvalidated text.
        ''' </summary>
        Public tipo As Integer
        Public PtoVta As Integer
        Public Nro As Long
        Public cuit As String
        Public fecha As String

    End Structure

End Class
