Option Strict On

Imports System.Xml.Serialization

Namespace lpgAFIP
    '''<summary>
    '''Ajuste Liquidación Unificado (IVA, FLETE)
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>
    Public Class LpgAjusteCreditoType
        ''' OPCIONAL
        ''' Certificados
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("certificado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property certificados As LpgCertPesoAjusteType()

        ''' OPCIONAL. Diferencia Peso Neto en Kg (en caso de haberse dado diferencia NETO)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property diferenciaPesoNeto As Long

        ''' OPCIONAL. Diferencia de precio (en caso de que el grano consta de un solo certificado) (2 dec.)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property diferenciaPrecioOperacion As Decimal

        ''' OPCIONAL. Grado (código) (en caso de que el grano consta de un solo certificado)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property codGrado As String

        ''' OPCIONAL. Grado (valor) (en caso de que el grano consta de un solo certificado)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property valGrado As Decimal

        ''' <summary>
        ''' XmlSerializer pairs this flag with valGrado by name. When it is False, the valGrado
        ''' element is left out of the request; when it is True, the element is written even if the
        ''' value is 0. A Decimal cannot be Nothing, so this flag is the only way to tell "not sent"
        ''' from zero. XmlIgnore keeps the flag itself from becoming an element. diferenciaPesoNeto,
        ''' diferenciaPrecioOperacion and diferenciaPrecioFleteTn have no such flag, so they are
        ''' always written, as 0 when never set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property valGradoSpecified As Boolean

        ''' OPCIONAL. Factor (en caso de que el grano consta de un solo certificado)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property factor As Decimal

        ''' <summary>
        ''' The same rule as valGradoSpecified applies here. factor is sent only when this is True,
        ''' and after reading a response it tells whether factor was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property factorSpecified As Boolean

        ''' OPCIONAL. Diferencia de precio de flete (en caso de que el grano consta de un solo certificado) (2 dec.)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property diferenciaPrecioFleteTn As Decimal

        ''' OPCIONAL. Datos adicionales
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property datosAdicionales As String

        ''' OPCIONAL. Campos auxiliares clave/valor
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
            System.Xml.Serialization.XmlArrayItemAttribute("opcional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property opcionales As LpgCodigoDescripcionType()

        '' factura tipo A:

        ''' OPCIONAL. Concepto (tipo A - 0%)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property conceptoImporteIva0 As String

        ''' OPCIONAL. Importe a ajustar IVA 0% (2 dec.)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property importeAjustarIva0 As Decimal

        ''' <summary>
        ''' At a 0% rate a zero amount is still a meaningful value, so assigning importeAjustarIva0
        ''' is not enough. Set this flag to True as well, or the amount is not sent, including a
        ''' real 0.00. The serializer writes the Decimal as it is and does not round it to the 2
        ''' decimals the field takes, so 12.345 goes out as 12.345.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property importeAjustarIva0Specified As Boolean

        ''' OPCIONAL. Concepto (tipo A - 10.5%)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property conceptoImporteIva105 As String

        ''' OPCIONAL. Importe a ajustar IVA 10.5% (2 dec.)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property importeAjustarIva105 As Decimal

        ''' <summary>
        ''' This must be set to True together with importeAjustarIva105, or the amount is dropped
        ''' from the request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property importeAjustarIva105Specified As Boolean

        ''' OPCIONAL. Concepto (tipo A - 21%)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property conceptoImporteIva21 As String

        ''' OPCIONAL. Importe a ajustar IVA 21% (2 dec.)
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property importeAjustarIva21 As Decimal

        ''' <summary>
        ''' This must be set to True together with importeAjustarIva21, or the amount is dropped
        ''' from the request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property importeAjustarIva21Specified As Boolean

        ''' Deducción. OPCIONAL
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property deducciones As LpgDeduccionType()

        ''' Retenciones
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property retenciones As LpgRetencionType()

    End Class

    '''<summary>
    '''Fusión de comprador existente
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>
    Public Class LpgFusionType
        ''' Número de ingresos brutos
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property nroIngBrutos As Long

        ''' Número de actividad
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property nroActividad As Long
    End Class

    ''' <summary>
    ''' Ajuste Base Liquidación Unificado (IVA, FLETE)
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>
    Public Class LpgAjusteUnifBaseType

        ''' Punto de Emisión del ajuste
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property ptoEmision As Long

        ''' Nro. de Orden del ajuste
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property nroOrden As Long

        ''' COE ajustado
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property coeAjustado As Long

        ''' OPCIONAL
        ''' Certificados
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
            System.Xml.Serialization.XmlArrayItemAttribute("certificado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property certificados As LpgCertType()

        ''' Cod. de Localidad de procedencia de la mercadería
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property codLocalidad As Long

        ''' Cod. de Provincia de procedencia de la mercadería
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property codProv As Short

        ''' Fusión de comprador
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property fusion As LpgFusionType

    End Class

    ''' tipo retorno de operación Anula
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>
    Public Class LpgAnulacionReturnType
        ''' <summary>
        ''' This is read as a Long. The whole response fails to deserialize if this element holds
        ''' text that is not a whole number within the Long range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property coe As Long

        ''' <summary>
        ''' The serializer sets this to True only when a coe element arrives in the response. When
        ''' it is False, coe holds 0 rather than a real code, so read the flag before using coe. The
        ''' pairing is by name, so renaming either coe or this flag breaks it without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property coeSpecified As Boolean

        ''' <summary>
        ''' This is a String element, so when resultado is Nothing the element is left out rather
        ''' than sent empty. An empty string instead produces an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property resultado As String

        ''' <summary>
        ''' This travels as base64 text in the XML and is decoded back to raw bytes here. Every 3
        ''' bytes take 4 characters, so a 300 KB PDF arrives as about 400 KB of text. Nothing here
        ''' means the element was absent, so check for Nothing before writing it to a file.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>
        Public Property pdf As Byte()

        ''' <summary>
        ''' Errores generados en el proceso, compuestos por su código y descripción
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property errores As LpgCodigoDescripcionType()

        ''' <summary>
        ''' Errores de formato, compuestos por su código y descripción
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property erroresFormato As LpgCodigoDescripcionType()

        ''' <summary>
        ''' Eventos, compuestos por su código y descripción
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property eventos As LpgCodigoDescripcionType()

    End Class

    ''' tipo retorno de operación para consulta de últimos números de órdenes autorizadas
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>
    Public Class LpgLiqUltNroOrdenReturnType

        '''<summary>
        '''  Nro. de Orden de la liquidación
        '''</summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property nroOrden As Long

        ''' <summary>
        ''' Indica si nroOrden está presente en el XML
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property nroOrdenSpecified As Boolean

        ''' <summary>
        ''' Errores generados en el proceso, compuestos por su código y descripción
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)>
        Public Property errores As LpgCodigoDescripcionType()

        ''' <summary>
        ''' Errores de formato, compuestos por su código y descripción
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified,
                                                   IsNullable:=False)>
        Public Property erroresFormato As LpgCodigoDescripcionType()

        ''' <summary>
        ''' Eventos, compuestos por su código y descripción
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified,
                                                        IsNullable:=False)>
        Public Property eventos As LpgCodigoDescripcionType()

    End Class

    ''' tipo retorno de operación de consulta detallada y su PDF
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>
    Public Class LpgLiqConsReturnType

        '''<summary>
        '''  Detalles de la liquidación
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property liquidacion As LpgLiquidacionBaseType

        ''' <summary>
        ''' Datos de la autorización
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property autorizacion As LpgLiquidacionRespType

        ''' <summary>
        ''' PDF de la liquidación
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified,
                                                      DataType:="base64Binary")>
        Public Property pdf As Byte()

        '''  Errores generados en el proceso, compuestos por su código y descripción
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified,
                                                        IsNullable:=False)>
        Public Property errores As LpgCodigoDescripcionType()

        ''' <summary>
        ''' Errores de formato, compuestos por su código y descripción
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified,
                                                        IsNullable:=False)>
        Public Property erroresFormato As LpgCodigoDescripcionType()

        ''' <summary>
        ''' Eventos, compuestos por su código y descripción
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified,
                                                        IsNullable:=False)>
        Public Property eventos As LpgCodigoDescripcionType()
    End Class
End Namespace
