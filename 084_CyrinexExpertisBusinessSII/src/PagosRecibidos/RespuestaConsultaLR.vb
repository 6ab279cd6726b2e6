' Plain data classes that XmlSerializer maps to and from the XML of an invoice register query: a
' response record for issued invoices, its state and mismatch totals, and the invoice identifiers,
' filters and pagination keys used by the query. No class holds logic, because every property only
' reads or writes its backing field, so all behaviour comes from the serialization attributes.
' RegistroRespuestaConsultaEmitidasType is the root of one response record and reaches the other
' response classes through its properties, while the filter classes nest the identifier classes.
' Optional value elements follow the XxxSpecified pattern, and Item properties typed Object model
' XML choices whose element name depends on the runtime type.
Option Compare Text

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace PagosRecibidos

    ''' <summary>
    ''' Invoice data returned for an issued invoice. It extends FacturaRespuestaType, whose members
    ''' the serializer writes before these. There are no Order attributes, so moving a property here
    ''' changes the emitted element sequence and can make the output fail schema validation.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' A Nothing array leaves the DatosInmueble wrapper out of the XML. An empty array still
        ''' writes the wrapper, with no children.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        ''' <summary>
        ''' The amount is kept as text, so the decimal digits received are stored exactly; nothing
        ''' here parses, rounds or checks the format.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        ''' <summary>
        ''' Flags of this kind are False on a new instance, so each optional element stays out of
        ''' the XML until its flag is set.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        Private variosDestinatariosField As VariosDestinatariosType
        Private variosDestinatariosFieldSpecified As Boolean
        Private cuponField As CuponType
        Private cuponFieldSpecified As Boolean
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        Private contraparteField As PersonaFisicaJuridicaType
        ''' <summary>
        ''' Nothing here checks this field for Nothing; when it is left Nothing, the serializer
        ''' omits the element.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        Private cobrosField As FacturaARType

        ''' <summary>
        ''' Serialized as one DatosInmueble wrapper element holding one DetalleInmueble child per
        ''' array entry; for example, two entries give two DetalleInmueble children inside a single
        ''' wrapper.
        ''' </summary>
        <XmlArrayItem("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        ''' <summary>
        ''' This is a reference type with no Specified flag, so a Nothing value is simply not
        ''' written.
        ''' </summary>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer reads it to decide whether
        ''' EmitidaPorTercerosODestinatario is written, and on deserialization sets it True when the
        ''' element is present. If a value is assigned without setting this flag to True, the
        ''' element is silently dropped.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern for the element above: False means the element is omitted on write and was
        ''' absent on read, whatever the paired property holds.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        ''' <summary>
        ''' Controls VariosDestinatarios the same way. After deserializing, check this flag rather
        ''' than the value, since an absent element leaves the value at its default.
        ''' </summary>
        <XmlIgnore()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        ''' <summary>
        ''' Governs whether Cupon is written or was read, by the same Specified rule.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot, so the name is mapped
        ''' explicitly. The spelling must match the schema exactly, including "Aritculo".
        ''' </summary>
        <XmlElement("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        ''' <summary>
        ''' Specified flag for the dotted element above; it must be True for that element to be
        ''' written.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Contraparte has no Specified flag, so a Nothing value is simply left out of the XML.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Wraps a two-way element choice; the wrapper class below decides which element name is
        ''' used.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        ''' <summary>
        ''' Cobros has no Specified flag, so whether it is written depends only on it being
        ''' non-Nothing.
        ''' </summary>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wrapper for an anonymous schema type that holds exactly one of two breakdown elements.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Typed Object because the schema allows two different element types here; the attributes
        ''' on Item restrict which runtime types are valid.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The runtime type of the value picks the element name: a TipoSinDesgloseType is written
        ''' as DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion. Reading sets Item
        ''' to the matching type. Any other object type makes serialization fail, so callers must
        ''' test the type with TypeOf before casting.
        ''' </summary>
        <XmlElement("DesgloseFactura", GetType(TipoSinDesgloseType)), _
         XmlElement("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Registration and matching state of one invoice as reported in the response.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class EstadoFacturaType

        Private estadoCuadreField As EstadoCuadreType
        ''' <summary>
        ''' EstadoCuadre is the only member here with a Specified flag, so it is the one optional
        ''' value element in this class.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        ''' <summary>
        ''' Timestamps stay as text and no date parsing happens, so callers that compare them must
        ''' parse them first.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        Private timestampUltimaModificacionField As String
        Private estadoRegistroField As EstadoRegistroSIIType
        Private codigoErrorRegistroField As String
        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Read this value only when EstadoCuadreSpecified is True.
        ''' </summary>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' True when EstadoCuadre was present in the XML that was read. When it is False,
        ''' EstadoCuadre holds only the type's default and means nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set(ByVal value As String)
                Me.timestampEstadoCuadreField = value
            End Set
        End Property

        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set(ByVal value As String)
                Me.timestampUltimaModificacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Mapped to xs:integer but stored as a String, so the code's digits are kept as text, with
        ''' no numeric conversion or range limit applied in this class.
        ''' </summary>
        <XmlElement(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Totals reported for the counterpart when its data do not match. All five are strings holding
    ''' decimal text as received; for example, "1210.00" stays exactly that instead of becoming a
    ''' Double.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class DatosDescuadreContraparteType

        Private sumBaseImponibleISPField As String
        Private sumBaseImponibleField As String
        Private sumCuotaField As String
        Private sumCuotaRecargoEquivalenciaField As String
        Private importeTotalField As String

        Public Property SumBaseImponibleISP() As String
            Get
                Return Me.sumBaseImponibleISPField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleISPField = value
            End Set
        End Property

        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleField = value
            End Set
        End Property

        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaField = value
            End Set
        End Property

        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One record of the issued-invoice query response, tying the invoice identifier to its data,
    ''' submission details, state and mismatch totals. Any of the five can be Nothing after
    ''' deserialization if its element was absent, so readers should check before dereferencing.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaEmitidasType

        Private iDFacturaField As IDFacturaExpedidaType
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        Private datosPresentacionField As DatosPresentacion2Type
        Private estadoFacturaField As EstadoFacturaType
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaType)
                Me.datosFacturaEmitidaField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaType)
                Me.estadoFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Check for Nothing before reading the totals; the element may be missing from a record.
        ''' </summary>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set(ByVal value As DatosDescuadreContraparteType)
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Issued-invoice identifier declared in a different XML namespace from the response classes,
    ''' so its child elements are qualified with that namespace.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaType

        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        ''' <summary>
        ''' Present in this identifier but not in IDFacturaExpedidaBCType. If left Nothing, it is
        ''' not written.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous nested type holding only the issuer NIF. Unlike the IDEmisorFactura classes
    ''' further down, it has no NombreRazon and no IDOtro choice.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaTypeIDEmisorFactura

        ''' <summary>
        ''' The NIF is stored as given; no format check happens here.
        ''' </summary>
        Private nIFField As String

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Query filter that names one issued invoice through the BC identifier.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroInmueblesAdicionalesType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reduced issued-invoice identifier with the same issuer NIF, series number and date as
    ''' IDFacturaExpedidaType, but without NumSerieFacturaEmisorResumenFin.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaBCType

        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        ''' <summary>
        ''' The date is held as text in whatever format the caller supplies; nothing here validates
        ''' it.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        Private nIFField As String

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter that names a received invoice and optionally carries a pagination key.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroPagosType

        ''' <summary>
        ''' The identifier type here differs from LRFiltroCobrosType, which uses
        ''' IDFacturaExpedidaBCType.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        ''' <summary>
        ''' A Double defaults to 0, which is a real value, so only the Specified flag decides
        ''' whether the key is sent.
        ''' </summary>
        Private clavePaginacionField As Double
        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Set this to True together with ClavePaginacion to send the key. Leaving it False omits
        ''' the element even when the key is non-zero; for example, ClavePaginacion = 25 with this
        ''' flag False sends no key.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Mirrors LRFiltroPagosType field for field but identifies the invoice with
    ''' IDFacturaExpedidaBCType, so any change to pagination handling must be made in both classes.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosType

        Private iDFacturaField As IDFacturaExpedidaBCType
        Private clavePaginacionField As Double
        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as in LRFiltroPagosType: the key is written only when this flag is True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pagination key that adds IdentificacionBien to the usual invoice identifier fields.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienType

        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String
        ''' <summary>
        ''' Free text; nothing here limits its length or content.
        ''' </summary>
        Private identificacionBienField As String

        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Issuer identity in which NombreRazon sits next to a choice between NIF and IDOtro.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienTypeIDEmisorFactura

        Private nombreRazonField As String
        ''' <summary>
        ''' Holds either a String or an IDOtroType, as allowed by the attributes on Item.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' A String value is written as NIF and an IDOtroType as IDOtro, and reading fills Item
        ''' with one of those two types. Any other type, such as an Integer, makes serialization
        ''' fail, and Nothing leaves both elements out.
        ''' </summary>
        <XmlElement("NIF", GetType(String)), _
         XmlElement("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Invoice identifier whose issuer part allows either NIF or IDOtro, unlike the BC identifiers,
    ''' which accept only a NIF.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1Type

        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same shape as ClavePaginacionBienTypeIDEmisorFactura; the two are separate classes because
    ''' each belongs to its own anonymous schema type.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura

        Private nombreRazonField As String
        ''' <summary>
        ''' Holds a String for NIF or an IDOtroType for IDOtro.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' Same choice as in ClavePaginacionBienTypeIDEmisorFactura: a String becomes NIF and an
        ''' IDOtroType becomes IDOtro.
        ''' </summary>
        <XmlElement("NIF", GetType(String)), _
         XmlElement("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Presentation date range. Both ends are plain strings, so nothing here checks that Desde
    ''' comes before Hasta.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class RangoFechaPresentacionType

        Private desdeField As String
        Private hastaField As String

        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Counterpart filter with the same NombreRazon plus NIF-or-IDOtro shape, but declared as a
    ''' named schema type rather than an anonymous one.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class ContraparteConsultaType

        Private nombreRazonField As String
        ''' <summary>
        ''' Only a String or an IDOtroType is accepted here, per the attributes on Item.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' Reading code must test with TypeOf: a String means the NIF element was present, and an
        ''' IDOtroType means IDOtro was.
        ''' </summary>
        <XmlElement("NIF", GetType(String)), _
         XmlElement("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifier carrying only the series number and issue date, with no issuer element at all.
    ''' </summary>
    <Serializable(), _
     GeneratedCode("System.Xml", "2.0.50727.8018"), _
     DebuggerStepThrough(), _
     DesignerCategory("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta2Type

        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

End Namespace
