' Defines the data classes that XmlSerializer maps to and from invoice-register and query-response
' XML. Each class holds one private field per element and exposes it through a property that
' stores or returns it with no logic or validation. Objects nest into trees: a register record
' pairs an issued-invoice identity with its invoice body, and a per-client response row links an
' invoice identity, a period, invoice data, a client and a state. The serializer walks the public
' properties, so property order, element-name attributes and each class's XmlType namespace decide
' the XML shape. Optional value members travel with a Specified flag, and amounts, dates and
' counts are kept as strings that are written and read verbatim.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasEmitidas


    ''' <summary>
    ''' One register record: the invoice identity plus the invoice body. Elements declared by this
    ''' class use its own XmlType namespace, while the children inside IDFactura use the namespace
    ''' of IDFacturaExpedidaType, so one record mixes two namespaces. Members inherited from
    ''' RegistroSii are serialized before these two. DebuggerStepThrough makes step-into skip these
    ''' accessors. Serializable affects only runtime serializers, not XmlSerializer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd"), _
     Serializable()> _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Invoice identity; when Nothing the IDFactura element is left out on write, and on read
        ''' it stays Nothing if the element is missing or arrives in a different namespace, because
        ''' XmlSerializer skips elements it does not recognise.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' Invoice body; a Nothing reference omits the FacturaExpedida element when writing.
        ''' </summary>
        Private facturaExpedidaField As FacturaExpedidaType

        ''' <summary>
        ''' The setter keeps the reference it is given, so this record and the caller share one
        ''' IDFacturaExpedidaType instance and later edits made through either one show up in both.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set(ByVal value As FacturaExpedidaType)
                Me.facturaExpedidaField = value
            End Set
        End Property

    End Class

#Region "Factura Registrada"
    ''' <summary>
    ''' Identifies an issued invoice by issuer, series-number and issue date. Its issuer part
    ''' carries only a NIF, while IDFacturaImputacionType has the same four members but an issuer
    ''' type that also carries NombreRazon, so the two classes cannot be swapped for one another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
    Public Class IDFacturaExpedidaType

        ''' <summary>
        ''' Nothing omits the IDEmisorFactura element, and a reader then has no issuer to inspect.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

        ''' <summary>
        ''' Free text written exactly as set; there is no trimming, case change or length check at
        ''' this level.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Optional second series-number element; when it is left Nothing no element is written, so
        ''' a record carries it only if the caller sets it.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' Issue date kept as a string: the serializer neither formats nor parses it, so the text
        ''' format is entirely the caller's job, and malformed text passes through untouched in both
        ''' directions.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' Declaration order sets write order: IDEmisorFactura, NumSerieFacturaEmisor,
        ''' NumSerieFacturaEmisorResumenFin, then FechaExpedicionFacturaEmisor. Moving a property
        ''' changes where its element appears.
        ''' </summary>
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
    ''' Issuer of an issued invoice, mapped as an anonymous schema type (AnonymousType:=True), so no
    ''' xsi:type name is ever written for it. In this file it appears only as the IDEmisorFactura
    ''' child of IDFacturaExpedidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
    Public Class IDFacturaExpedidaTypeIDEmisorFactura

        ''' <summary>
        ''' Tax identifier held as text, with no format or checksum check here.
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

#End Region


#Region "Factura Informada"
    ''' <summary>
    ''' Response row that groups informed invoices by client, giving the client and an invoice
    ''' count. The row's own elements use the response namespace, while the Cliente children use the
    ''' namespace of PersonaFisicaJuridicaUnicaESType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    <Serializable()> _
    Public Class RegistroRespuestaConsultaFactInformadasAgrupadasClienteType

        ''' <summary>
        ''' PersonaFisicaJuridicaUnicaESType is also used for Cliente in the per-invoice row and for
        ''' EntidadSucedida in FacturaRespuestaType, so a change to that class reshapes all three
        ''' elements.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' The count is a string, not an integer, because the serializer copies the element text as
        ''' it stands. Callers must parse it: Integer.Parse("12") gives 12, but a missing element
        ''' leaves Nothing, and Integer.Parse(Nothing) throws ArgumentNullException.
        ''' </summary>
        Private numeroFacturasField As String

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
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
    ''' Pairs a name with a NIF. NombreRazon is declared first, so it is written before NIF. Either
    ''' string may be Nothing, and a Nothing string omits its element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    <Serializable()> _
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
    ''' Value of EstadoCuadre with its Specified flag, plus a timestamp string, as carried in a
    ''' query response row.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     Serializable()> _
    Public Class EstadoFacturaImputacionType

        ''' <summary>
        ''' Written only when estadoCuadreFieldSpecified is True. A new instance starts with the
        ''' flag False, so assigning EstadoCuadre alone produces no element; set
        ''' EstadoCuadreSpecified to True as well.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Backing flag for the XmlSerializer Specified convention. On read the serializer sets it
        ''' True when an EstadoCuadre element was present, which lets a caller tell a missing
        ''' element from one that holds the type's default value.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Raw timestamp text with no date parsing; Nothing omits the element.
        ''' </summary>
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to EstadoCuadre
        ''' purely by the name EstadoCuadre plus Specified, so renaming either property breaks the
        ''' link without any error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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


    End Class


    ''' <summary>
    ''' Invoice identity used by the per-client response row. It has the same four members in the
    ''' same order as IDFacturaExpedidaType, but a different issuer type, so values must be copied
    ''' member by member between the two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
    Public Class IDFacturaImputacionType

        ''' <summary>
        ''' Nothing omits IDEmisorFactura; a reader should null-check it before reading NombreRazon
        ''' or NIF.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' Issue date as raw text, neither formatted nor validated here.
        ''' </summary>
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
    ''' Anonymous issuer type that writes NombreRazon before NIF. It has the same members as
    ''' PersonaFisicaJuridicaUnicaESType but is a separate class, so an instance of one is not
    ''' accepted where the other is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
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
    ''' One row of a per-client informed-invoice response. Its elements are written in declaration
    ''' order: IDFactura, PeriodoLiquidacion, DatosFacturaInformadaCliente, Cliente, EstadoFactura.
    ''' On read, any of them missing from the response stays Nothing, so each must be null-checked
    ''' before its members are used.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     Serializable()> _
    Public Class RegistroRespuestaConsultaFactInformadasClienteType

        Private iDFacturaField As IDFacturaImputacionType

        ''' <summary>
        ''' Nested anonymous type holding Ejercicio and Periodo; Nothing omits the whole
        ''' PeriodoLiquidacion element.
        ''' </summary>
        Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

        ''' <summary>
        ''' The declared type derives from FacturaRespuestaType, so inside this element the
        ''' inherited base members are written first, followed by DesgloseFactura, FechaRegContable
        ''' and Pagos.
        ''' </summary>
        Private datosFacturaInformadaClienteField As FacturaRespuestaInformadaClienteType

        Private clienteField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Holds the EstadoCuadre state and timestamp; the state inside is written only when its
        ''' Specified flag is set.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaImputacionType

        Public Property IDFactura() As IDFacturaImputacionType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaImputacionType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property DatosFacturaInformadaCliente() As FacturaRespuestaInformadaClienteType
            Get
                Return Me.datosFacturaInformadaClienteField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaClienteType)
                Me.datosFacturaInformadaClienteField = value
            End Set
        End Property

        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property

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
    ''' Anonymous period type that exists only as the PeriodoLiquidacion child of the per-client
    ''' row.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     Serializable()> _
    Public Class RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is text; no numeric conversion or range check happens here, so callers parse
        ''' it themselves.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Periodo has no Specified companion, unlike EstadoCuadre, so this class offers no
        ''' separate way to mark it absent apart from its value.
        ''' </summary>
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
    ''' Invoice data reported for a client: all members of FacturaRespuestaType plus a breakdown, a
    ''' registration date and Pagos. Because the base class lists this type in XmlInclude, an
    ''' instance held in a FacturaRespuestaType reference is written with an xsi:type naming this
    ''' class and read back as this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     Serializable()> _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits Cyrinex.Expertis.Business.SII.FacturasEmitidas.FacturaRespuestaType

        ''' <summary>
        ''' The breakdown type holds the two IVA line arrays (DetalleIVARecibida2Type and
        ''' DetalleIVARecibidaType); Nothing omits DesgloseFactura.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Date kept as unparsed text; Nothing omits the element.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' Nothing omits the Pagos element; otherwise the FacturaARType members are nested inside
        ''' it.
        ''' </summary>
        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Two optional arrays of IVA lines. Each array is written as a wrapper element named after its
    ''' property, with one DetalleIVA element per entry. Both use the same item name, so on read
    ''' only the enclosing wrapper decides which array, and which item class, a line goes into.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
    Public Class DesgloseFacturaRecibidasType

        ''' <summary>
        ''' A plain array: on read the serializer builds a new array sized to the items found, and
        ''' the getter hands back that same array. To add a line, a caller builds a longer array and
        ''' assigns it through the setter.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        Private desgloseIVAField() As DetalleIVARecibidaType

        ''' <summary>
        ''' IsNullable:=False makes the serializer skip Nothing entries rather than write nil
        ''' elements, so an array of three with one Nothing yields two DetalleIVA elements. A
        ''' Nothing array omits the InversionSujetoPasivo wrapper entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set(ByVal value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper and item naming rules as InversionSujetoPasivo, but each item is a
        ''' DetalleIVARecibidaType, which has two more members.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVARecibidaType())
                Me.desgloseIVAField = value
            End Set
        End Property

    End Class


    ''' <summary>
    ''' IVA line with five string members that match the first five of DetalleIVARecibidaType in
    ''' name and order; it lacks the two REAGYP members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
    Public Class DetalleIVARecibida2Type

        ''' <summary>
        ''' Rates and amounts are strings, so decimal separator and precision are whatever the
        ''' caller writes. A value built with a culture-sensitive ToString() carries that culture
        ''' into the XML: 21.5 becomes "21,5" under a culture that uses a comma for decimals.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        ''' <summary>
        ''' Nothing here links this amount to BaseImponible and TipoImpositivo. A base of 100.00 at
        ''' a rate of 21 gives 21.00 only if the filling code computes it that way.
        ''' </summary>
        Private cuotaSoportadaField As String

        ''' <summary>
        ''' The two equivalence-surcharge members are optional: when left Nothing, both elements are
        ''' omitted and the line holds only rate, base and amount.
        ''' </summary>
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

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaSoportadaField = value
            End Set
        End Property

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
    ''' Full IVA line for received invoices: the same five string members as
    ''' DetalleIVARecibida2Type, in the same order, plus the two REAGYP members written last.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
    Public Class DetalleIVARecibidaType

        ''' <summary>
        ''' String rate, written verbatim with the same culture caveat as the other amounts in this
        ''' file.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        ''' <summary>
        ''' Not derived from base and rate; the caller supplies this text directly.
        ''' </summary>
        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' Optional percentage text; Nothing omits the element, and nothing checks it against
        ''' ImporteCompensacionREAGYP.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String

        ''' <summary>
        ''' Optional amount text written last in the line; it is not computed from
        ''' PorcentCompensacionREAGYP or BaseImponible.
        ''' </summary>
        Private importeCompensacionREAGYPField As String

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

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaSoportadaField = value
            End Set
        End Property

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

        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set(ByVal value As String)
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property

        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set(ByVal value As String)
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Base of the invoice response bodies. The four XmlInclude attributes register derived types,
    ''' so a derived instance stored in a base-typed member is written with xsi:type and read back
    ''' as that type. A subclass not listed makes serialization throw InvalidOperationException when
    ''' such an instance is met.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(Cyrinex.Expertis.Business.SII.FacturasEmitidas.FacturaRespuestaInformadaClienteType)), _
     System.Xml.Serialization.XmlInclude(GetType(Cyrinex.Expertis.Business.SII.FacturasEmitidas.FacturaRespuestaExpedidaType)), _
     System.Xml.Serialization.XmlInclude(GetType(Cyrinex.Expertis.Business.SII.FacturasEmitidas.FacturaRespuestaInformadaProveedorType)), _
     System.Xml.Serialization.XmlInclude(GetType(Cyrinex.Expertis.Business.SII.FacturasEmitidas.FacturaRespuestaRecibidaType)), _
     Serializable()> _
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' TipoFactura has no Specified companion, so the serializer decides whether to write it
        ''' from the value alone, unlike TipoRectificativa just below.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        ''' <summary>
        ''' Written only when tipoRectificativaFieldSpecified is True. Assigning a value without
        ''' setting TipoRectificativaSpecified leaves it out of the XML.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Set True by the serializer on read when TipoRectificativa was present, which separates
        ''' an absent element from a default value.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Each entry becomes an IDFacturaAgrupada item inside a FacturasAgrupadas wrapper; a
        ''' Nothing array omits the wrapper.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' Uses the same item class as FacturasAgrupadas, but items are written as
        ''' IDFacturaRectificada inside a FacturasRectificadas wrapper.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' Nothing omits ImporteRectificacion; no code here ties it to TipoRectificativa or the
        ''' rectified-invoice list.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' Operation date as raw text, separate from the issue date held in the invoice identity
        ''' types.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' The main key has no Specified flag, while the two additional keys do, so only the
        ''' additional keys can be left out by clearing their flags.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Flag for the first additional key: it stays False unless set, so that key is omitted by
        ''' default.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Nothing here stops the second additional key being written while the first is left out;
        ''' the two flags are independent.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Total amount as given, not summed from any breakdown or IVA lines in these classes.
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' Written under a dotted element name through its XmlElement attribute and only when its
        ''' Specified flag is True.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        ''' <summary>
        ''' Shares PersonaFisicaJuridicaUnicaESType with the Cliente elements; Nothing omits
        ''' EntidadSucedida.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Written only when regPrevioGGEEoREDEMEoCompetenciaFieldSpecified is True, in the same
        ''' flag-and-value pattern as the other optional members.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Omitted unless macrodatoFieldSpecified is True; on read that flag records whether the
        ''' element was present.
        ''' </summary>
        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept out of the XML by XmlIgnore and linked to TipoRectificativa by name alone; renaming
        ''' either one breaks the link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable:=False skips Nothing entries instead of writing nil items, so only real
        ''' references become IDFacturaAgrupada elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same item rules as FacturasAgrupadas, but under the IDFacturaRectificada item name.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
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

        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot hold, so this attribute
        ''' maps the property to that name. Without it the element would be named after the property
        ''' and would never match on read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <summary>
        ''' Pairs with the property above by the name FacturaSimplificadaArticulos72_73 plus
        ''' Specified, not by its dotted element name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Same XmlIgnore flag pattern; it must be set True for RegPrevioGGEEoREDEMEoCompetencia to
        ''' be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Flag for Macrodato; assigning Macrodato without setting this to True produces no
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Short invoice reference with only series-number and issue date, and no issuer member. It is
    ''' the item class for both the grouped-invoice and rectified-invoice arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
    Public Class IDFacturaARType

        ''' <summary>
        ''' Written first, before the date; both are plain text and Nothing omits the element.
        ''' </summary>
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


    ''' <summary>
    ''' Three string amounts for a rectification, in the order base, amount, surcharge. No
    ''' arithmetic links them in this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     Serializable()> _
    Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        ''' <summary>
        ''' Optional: Nothing omits CuotaRecargoRectificado, while the two members before it are
        ''' still written if set.
        ''' </summary>
        Private cuotaRecargoRectificadoField As String

        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set(ByVal value As String)
                Me.baseRectificadaField = value
            End Set
        End Property

        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRectificadaField = value
            End Set
        End Property

        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property

    End Class
#End Region

End Namespace
