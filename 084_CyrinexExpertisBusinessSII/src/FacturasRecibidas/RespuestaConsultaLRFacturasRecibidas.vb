' Maps the XML reply to a query about received invoices into objects. A per-invoice record,
' RegistroRespuestaConsultaFactInformadasProveedorType, combines an IDFacturaImputacionType
' identifier, a PeriodoLiquidacion, the reported invoice data, a Proveedor and an
' EstadoFacturaImputacionType. A grouped record carries only a Proveedor and a NumeroFacturas
' count. The invoice data extends FacturaRespuestaType and nests a TipoDesglose choice. That
' choice resolves to either a TipoSinDesgloseType or a TipoConDesgloseType, which end in Sujeta,
' NoSujeta, DetalleExenta and DetalleIVA entries. XmlSerializer fills these state-only classes,
' matching each child element in the namespace declared on its owning type; optional value members
' report whether they appeared through their Specified flags.
Option Compare Text

Imports System.Xml.Serialization
Imports System.Xml
Imports Cyrinex.Expertis.Business.SII.FacturasRecibidas

Namespace FacturasRecibidas

    ''' <summary>
    ''' Grouped reply entry: one Proveedor plus NumeroFacturas, which is held as a string. Any
    ''' numeric use needs parsing by the caller, and an empty or malformed count is not caught here.
    ''' </summary>
    <Serializable(), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class RegistroRespuestaConsultaFactInformadasAgrupadasProveedorType

        Private proveedorField As Cyrinex.Expertis.Business.SII.FacturasRecibidas.PersonaFisicaJuridicaUnicaESType

        Private numeroFacturasField As String

        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.proveedorField = value
            End Set
        End Property

        Public Property NumeroFacturas() As String
            Get
                Return Me.numeroFacturasField
            End Get
            Set(ByVal value As String)
                Me.numeroFacturasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This type is declared in the SuministroInformacion namespace even though it is used by
    ''' records in the RespuestaConsultaLR namespace. Its NombreRazon and NIF children are therefore
    ''' matched in SuministroInformacion. With a different namespace the serializer would skip those
    ''' elements and leave both properties Nothing.
    ''' </summary>
    <Serializable(), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class PersonaFisicaJuridicaUnicaESType

        Private nombreRazonField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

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
    ''' Status block for an invoice. EstadoCuadre is paired with a Specified flag, while
    ''' TimestampEstadoCuadre is a plain string that stays Nothing when its element is missing.
    ''' </summary>
    <Serializable(), _
     Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class EstadoFacturaImputacionType

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        Private timestampEstadoCuadreField As String

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' After reading, check this flag before trusting EstadoCuadre. When the element is
        ''' missing, EstadoCuadre keeps the value it was constructed with rather than signalling
        ''' absence. On write, the flag must be True for EstadoCuadre to appear.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The timestamp is kept as the raw string from the XML. It is never parsed here, so any
        ''' format check falls to the caller.
        ''' </summary>
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set(ByVal value As String)
                Me.timestampEstadoCuadreField = value
            End Set
        End Property
    End Class

#Region "PROVEEDOR"

    ''' <summary>
    ''' Invoice identifier used in query replies. It has the same four members as
    ''' IDFacturaRecibidaType, but its issuer type holds a name and a NIF side by side rather than a
    ''' NIF-or-IDOtro choice.
    ''' </summary>
    <Serializable(), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class IDFacturaImputacionType

        Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaImputacionTypeIDEmisorFactura)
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
    ''' Anonymous type nested inside the IDEmisorFactura element. Both members are plain strings, so
    ''' either may be Nothing after reading if the reply omits it.
    ''' </summary>
    <Serializable(), _
    Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class IDFacturaImputacionTypeIDEmisorFactura

        Private nombreRazonField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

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
    ''' One per-invoice reply entry, written and read in declaration order. A child element missing
    ''' from the reply, or sent in a namespace other than the declared one, leaves its property
    ''' Nothing instead of raising an error.
    ''' </summary>
    <Serializable(), _
    Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class RegistroRespuestaConsultaFactInformadasProveedorType

        Private iDFacturaField As IDFacturaImputacionType

        Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion

        Private datosFacturaInformadaProveedorField As FacturaRespuestaInformadaProveedorType

        Private proveedorField As Cyrinex.Expertis.Business.SII.FacturasRecibidas.PersonaFisicaJuridicaUnicaESType

        Private estadoFacturaField As EstadoFacturaImputacionType

        Public Property IDFactura() As IDFacturaImputacionType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaImputacionType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' The class behind this property is anonymous in the schema, so its long name exists only
        ''' on the .NET side; the XML element is still named PeriodoLiquidacion.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the full reported invoice, including the members inherited from
        ''' FacturaRespuestaType.
        ''' </summary>
        Public Property DatosFacturaInformadaProveedor() As FacturaRespuestaInformadaProveedorType
            Get
                Return Me.datosFacturaInformadaProveedorField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorType)
                Me.datosFacturaInformadaProveedorField = value
            End Set
        End Property

        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.proveedorField = value
            End Set
        End Property

        ''' <summary>
        ''' EstadoFactura can be present while its own EstadoCuadre is absent. Check both this
        ''' property for Nothing and EstadoCuadreSpecified before using the status.
        ''' </summary>
        Public Property EstadoFactura() As EstadoFacturaImputacionType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaImputacionType)
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Ejercicio stays a string, so it is passed through unchanged and never range-checked. Periodo
    ''' has no Specified companion, so it cannot be suppressed by a flag.
    ''' </summary>
    <Serializable(), _
    Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Extends FacturaRespuestaType, so the base members are read before these, which follow in
    ''' declaration order. Five of the members here have a Specified flag, and that flag is the only
    ''' record of whether the element appeared.
    ''' </summary>
    <Serializable(), _
     Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private cobrosField As FacturaARType

        ''' <summary>
        ''' Written as a DatosInmueble wrapper with one DetalleInmueble child per entry. With
        ''' IsNullable False, a Nothing entry is not written as a nil element, and a Nothing array
        ''' leaves out the wrapper entirely.
        ''' </summary>
        <XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        ''' <summary>
        ''' The amount is stored and written verbatim as a string. Formatting decimals, and parsing
        ''' them back, is the caller's job.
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
        ''' When this flag is False, the EmitidaPorTercerosODestinatario element is left out on
        ''' write regardless of its value. On read, the serializer sets the flag True only if the
        ''' element was present. The same rule holds for every Specified flag in this class.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' This member uses the same EmitidaPorTercerosType as EmitidaPorTercerosODestinatario. The
        ''' two are set independently, and each needs its own Specified flag to appear.
        ''' </summary>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The getter uses the short type name and the setter parameter the fully qualified one. A
        ''' property's accessors must share one type, so both name the same VariosDestinatariosType.
        ''' </summary>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As Cyrinex.Expertis.Business.SII.FacturasRecibidas.VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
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
            Set(ByVal value As Cyrinex.Expertis.Business.SII.FacturasRecibidas.CuponType)
                Me.cuponField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting Cupon is not enough on its own: unless this flag is also True, no Cupon element
        ''' is written.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot hold, so the attribute
        ''' supplies the exact name. Renaming the property leaves the element unchanged, but editing
        ''' this string changes what is written and matched.
        ''' </summary>
        <XmlElement("FacturaSinIdentifDestinatarioAritculo6.1.d")>
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A reference member with no Specified flag: it is omitted when Nothing, and left Nothing
        ''' when the reply has no TipoDesglose element.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other reference members, Cobros is omitted when Nothing and stays Nothing when
        ''' its element is absent from the reply.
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
    ''' One entry written as each DetalleInmueble element, holding SituacionInmueble and
    ''' ReferenciaCatastral as its children.
    ''' </summary>
    <Serializable(), _
     Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class DatosInmuebleType

        Private situacionInmuebleField As SituacionInmuebleType

        Private referenciaCatastralField As String

        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set(ByVal value As SituacionInmuebleType)
                Me.situacionInmuebleField = value
            End Set
        End Property

        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set(ByVal value As String)
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries exactly one choice element inside TipoDesglose. Being anonymous, it adds no type
    ''' name to the schema.
    ''' </summary>
    <Serializable(), _
     Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' The element is chosen by runtime type: a TipoSinDesgloseType value writes
        ''' DesgloseFactura, and a TipoConDesgloseType value writes DesgloseTipoOperacion. Any other
        ''' type makes serialization throw InvalidOperationException. After reading, test Item with
        ''' TypeOf before casting.
        ''' </summary>
        <XmlElement("DesgloseFactura", GetType(TipoSinDesgloseType)), XmlElement("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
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
    ''' This breakdown is used directly as DesgloseFactura and again as Entrega inside
    ''' TipoConDesgloseType. A change to its members affects both places.
    ''' </summary>
    <Serializable(), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class TipoSinDesgloseType

        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

        ''' <summary>
        ''' Sujeta and NoSujeta are separate optional children; either may be Nothing and is then
        ''' omitted, and both may appear together.
        ''' </summary>
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaType)
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Splits into an Exenta list and a single NoExenta block; either may be Nothing, and it is
    ''' then left out.
    ''' </summary>
    <Serializable(), _
     Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class SujetaType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        ''' <summary>
        ''' Serialized as an Exenta wrapper holding one DetalleExenta element per entry. An empty
        ''' array writes an empty wrapper, while Nothing writes no wrapper at all.
        ''' </summary>
        <XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One exemption line: CausaExencion, guarded by its Specified flag, and BaseImponible, kept as
    ''' an unformatted string.
    ''' </summary>
    <Serializable(), _
     Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class DetalleExentaType

        Private causaExencionField As CausaExencionType

        Private causaExencionFieldSpecified As Boolean

        Private baseImponibleField As String

        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set(ByVal value As CausaExencionType)
                Me.causaExencionField = value
            End Set
        End Property

        ''' <summary>
        ''' On read, False means no CausaExencion element was present and CausaExencion holds only
        ''' its default. On write, the flag must be True for CausaExencion to appear.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous type for the NoExenta element: TipoNoExenta, followed by a list of DetalleIVA
    ''' entries.
    ''' </summary>
    <Serializable(), _
     Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class SujetaTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Becomes a DesgloseIVA wrapper with one DetalleIVA child per entry, and the array order
        ''' is the element order. For example, a two-entry array yields two DetalleIVA children,
        ''' written in index order 0 then 1.
        ''' </summary>
        <XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVAEmitidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One line held entirely as strings: the five values are written and read verbatim. Nothing
    ''' here parses, rounds or cross-checks them, so any arithmetic must convert them first.
    ''' </summary>
    <Serializable(), _
    Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class DetalleIVAEmitidaType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        ''' <summary>
        ''' TipoRecargoEquivalencia and CuotaRecargoEquivalencia are independent strings. Either may
        ''' be Nothing, and its element is then left out.
        ''' </summary>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Both amounts are strings that are omitted when Nothing. A NoSujeta object whose two amounts
    ''' are both Nothing still produces an empty NoSujeta element.
    ''' </summary>
    <Serializable(), _
    Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class NoSujetaType

        Private importePorArticulos7_14_OtrosField As String

        Private importeTAIReglasLocalizacionField As String

        ''' <summary>
        ''' With no XmlElement attribute, the element name is the property name, underscores
        ''' included. Renaming this property changes the XML it reads and writes.
        ''' </summary>
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set(ByVal value As String)
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set(ByVal value As String)
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Per-operation breakdown. PrestacionServicios uses TipoSinDesglosePrestacionType, while
    ''' Entrega reuses TipoSinDesgloseType and so shares the Sujeta and NoSujeta shape defined
    ''' above.
    ''' </summary>
    <Serializable(), _
     Xml.Serialization.XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class TipoConDesgloseType

        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        Private entregaField As TipoSinDesgloseType

        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set(ByVal value As TipoSinDesglosePrestacionType)
                Me.prestacionServiciosField = value
            End Set
        End Property

        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set(ByVal value As TipoSinDesgloseType)
                Me.entregaField = value
            End Set
        End Property
    End Class

#End Region

End Namespace
