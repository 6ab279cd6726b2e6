' Holds the object model that XmlSerializer maps to and from XML, covering issued-invoice
' submissions and invoice query responses. On the submission side, SuministroLRFacturasEmitidas
' holds an array of LRfacturasEmitidasType registers, and each register pairs an
' IDFacturaExpedidaType identity with a FacturaExpedidaType body. On the response side,
' RegistroRespuestaConsultaFactInformadasClienteType combines an IDFacturaImputacionType, a
' period, a FacturaRespuestaInformadaClienteType body, a client and an
' EstadoFacturaImputacionType. No class holds logic: every property reads or writes its backing
' field unchanged, so nothing is validated, trimmed or copied, and amounts and dates travel as
' plain strings. The XML shape comes only from the attributes: type namespaces, element renames,
' array wrappers, and XxxSpecified flags that must be True before an optional enum-valued element
' is written.
Option Compare Text

Imports System.CodeDom.Compiler
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas.diputacion
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols
Imports System.ComponentModel

Namespace FacturasEmitidas.araba

	''' <summary>
	''' Root of an issued-invoice submission. Members inherited from SuministroInformacion are
	''' serialized first, then the registers held here. AnonymousType maps the class to an inline
	''' element type rather than a named schema type.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class SuministroLRFacturasEmitidas
		Inherits SuministroInformacion

		''' <summary>
		''' The setter stores the caller's array reference, not a copy, so later changes to that
		''' array's items still show up when the object is serialized.
		''' </summary>
		Private registroLRFacturasEmitidasField() As LRfacturasEmitidasType

		''' <summary>
		''' XmlElement on an array removes any wrapper, so each entry is written as its own
		''' RegistroRespuesta-free RegistroLRFacturasEmitidas element directly under the root. Three
		''' registers give three sibling elements, and a null or empty array gives none.
		''' </summary>
		<XmlElementAttribute("RegistroLRFacturasEmitidas")>  _
		Public Property RegistroLRFacturasEmitidas() As LRfacturasEmitidasType()
			Get
				Return Me.registroLRFacturasEmitidasField
			End Get
			Set
				Me.registroLRFacturasEmitidasField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' One register of the submission. The fields inherited from RegistroSii are written first,
	''' then IDFactura, then FacturaExpedida. This declaration order fixes the element order, so
	''' reordering the properties changes the XML sequence.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class LRfacturasEmitidasType
		Inherits RegistroSii

		''' <summary>
		''' Child elements of the identity take the namespace declared on IDFacturaExpedidaType, not
		''' this type's namespace, so one register mixes two namespaces.
		''' </summary>
		Private iDFacturaField As IDFacturaExpedidaType

		''' <summary>
		''' When this is left null, the FacturaExpedida element is omitted entirely; nothing here
		''' forces a body to be present.
		''' </summary>
		Private facturaExpedidaField As FacturaExpedidaType

		Public Property IDFactura() As IDFacturaExpedidaType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property

		Public Property FacturaExpedida() As FacturaExpedidaType
			Get
				Return Me.facturaExpedidaField
			End Get
			Set
				Me.facturaExpedidaField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Identifies an issued invoice by its issuer, series-number and issue date. Every value is a
	''' string written exactly as set, and the date is neither parsed nor reformatted here.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class IDFacturaExpedidaType

		Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

		Private numSerieFacturaEmisorField As String

		''' <summary>
		''' When this is left null, the element is not written. When it is set, it appears between
		''' NumSerieFacturaEmisor and FechaExpedicionFacturaEmisor, following declaration order.
		''' </summary>
		Private numSerieFacturaEmisorResumenFinField As String

		Private fechaExpedicionFacturaEmisorField As String

		Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
			Get
				Return Me.iDEmisorFacturaField
			End Get
			Set
				Me.iDEmisorFacturaField = value
			End Set
		End Property

		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property

		Public Property NumSerieFacturaEmisorResumenFin() As String
			Get
				Return Me.numSerieFacturaEmisorResumenFinField
			End Get
			Set
				Me.numSerieFacturaEmisorResumenFinField = value
			End Set
		End Property

		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Issuer block for issued-invoice identities. Unlike IDFacturaImputacionTypeIDEmisorFactura,
	''' it carries only NIF and no NombreRazon.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class IDFacturaExpedidaTypeIDEmisorFactura

		Private nIFField As String

		Public Property NIF() As String
			Get
				Return Me.nIFField
			End Get
			Set
				Me.nIFField = value
			End Set
		End Property
	End Class


	''' <summary>
	''' Query-response row grouped by client: a client identity plus the number of invoices for that
	''' client.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class RegistroRespuestaConsultaFactInformadasAgrupadasClienteType

		Private clienteField As PersonaFisicaJuridicaUnicaESType

		''' <summary>
		''' The count is kept as the raw text received. Any arithmetic needs the caller to parse it,
		''' and Integer.Parse would throw on the Nothing left behind when the element is absent.
		''' </summary>
		Private numeroFacturasField As String

		Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.clienteField
			End Get
			Set
				Me.clienteField = value
			End Set
		End Property

		Public Property NumeroFacturas() As String
			Get
				Return Me.numeroFacturasField
			End Get
			Set
				Me.numeroFacturasField = value
			End Set
		End Property
	End Class


	''' <summary>
	''' Name-plus-NIF pair. It is reused for Cliente in both response row types and for
	''' EntidadSucedida on FacturaRespuestaType, so changing it changes all three places.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class PersonaFisicaJuridicaUnicaESType

		Private nombreRazonField As String

		Private nIFField As String

		Public Property NombreRazon() As String
			Get
				Return Me.nombreRazonField
			End Get
			Set
				Me.nombreRazonField = value
			End Set
		End Property

		Public Property NIF() As String
			Get
				Return Me.nIFField
			End Get
			Set
				Me.nIFField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Status block of a response row: an EstadoCuadre enum value gated by its Specified flag, plus
	''' a timestamp held as a string.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class EstadoFacturaImputacionType

		Private estadoCuadreField As EstadoCuadreType

		''' <summary>
		''' Companion flag for the enum. XmlSerializer writes EstadoCuadre only when this flag is
		''' True, and it sets the flag to True when the element is read. After deserializing, a
		''' False flag means the element was absent, not that EstadoCuadre holds the enum's first
		''' value.
		''' </summary>
		Private estadoCuadreFieldSpecified As Boolean

		Private timestampEstadoCuadreField As String

		Public Property EstadoCuadre() As EstadoCuadreType
			Get
				Return Me.estadoCuadreField
			End Get
			Set
				Me.estadoCuadreField = value
			End Set
		End Property

		''' <summary>
		''' XmlIgnore keeps the flag itself out of the XML; its only job is to decide whether
		''' EstadoCuadre is emitted.
		''' </summary>
		<XmlIgnoreAttribute()>  _
		Public Property EstadoCuadreSpecified() As Boolean
			Get
				Return Me.estadoCuadreFieldSpecified
			End Get
			Set
				Me.estadoCuadreFieldSpecified = value
			End Set
		End Property

		Public Property TimestampEstadoCuadre() As String
			Get
				Return Me.timestampEstadoCuadreField
			End Get
			Set
				Me.timestampEstadoCuadreField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' A single client-side query-response row. Elements come out in the order IDFactura,
	''' PeriodoLiquidacion, DatosFacturaInformadaCliente, Cliente, EstadoFactura, and any member
	''' left null is skipped.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class RegistroRespuestaConsultaFactInformadasClienteType

		Private iDFacturaField As IDFacturaImputacionType

		''' <summary>
		''' Holds Ejercicio and Periodo for the row through the anonymous nested type declared
		''' further down, so it has no named schema type of its own.
		''' </summary>
		Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

		Private datosFacturaInformadaClienteField As FacturaRespuestaInformadaClienteType

		Private clienteField As PersonaFisicaJuridicaUnicaESType

		Private estadoFacturaField As EstadoFacturaImputacionType

		Public Property IDFactura() As IDFacturaImputacionType
			Get
				Return Me.iDFacturaField
			End Get
			Set
				Me.iDFacturaField = value
			End Set
		End Property

		Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
			Get
				Return Me.periodoLiquidacionField
			End Get
			Set
				Me.periodoLiquidacionField = value
			End Set
		End Property

		Public Property DatosFacturaInformadaCliente() As FacturaRespuestaInformadaClienteType
			Get
				Return Me.datosFacturaInformadaClienteField
			End Get
			Set
				Me.datosFacturaInformadaClienteField = value
			End Set
		End Property

		Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.clienteField
			End Get
			Set
				Me.clienteField = value
			End Set
		End Property

		Public Property EstadoFactura() As EstadoFacturaImputacionType
			Get
				Return Me.estadoFacturaField
			End Get
			Set
				Me.estadoFacturaField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Invoice identity used in responses. It differs from IDFacturaExpedidaType in two ways: its
	''' issuer has NombreRazon as well as NIF, and it has no range-end number.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class IDFacturaImputacionType

		Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura

		Private numSerieFacturaEmisorField As String

		Private fechaExpedicionFacturaEmisorField As String

		Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
			Get
				Return Me.iDEmisorFacturaField
			End Get
			Set
				Me.iDEmisorFacturaField = value
			End Set
		End Property

		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property

		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class

	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class IDFacturaImputacionTypeIDEmisorFactura

		Private nombreRazonField As String

		Private nIFField As String

		Public Property NombreRazon() As String
			Get
				Return Me.nombreRazonField
			End Get
			Set
				Me.nombreRazonField = value
			End Set
		End Property

		Public Property NIF() As String
			Get
				Return Me.nIFField
			End Get
			Set
				Me.nIFField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Ejercicio is a string and is omitted when null. Periodo is an enum with no Specified flag,
	''' so it is written on every serialization, and an unassigned Periodo still produces an
	''' element.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion

		Private ejercicioField As String

		Private periodoField As TipoPeriodoType

		Public Property Ejercicio() As String
			Get
				Return Me.ejercicioField
			End Get
			Set
				Me.ejercicioField = value
			End Set
		End Property

		Public Property Periodo() As TipoPeriodoType
			Get
				Return Me.periodoField
			End Get
			Set
				Me.periodoField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Response body for a client-side invoice. All inherited FacturaRespuestaType elements are
	''' serialized before DesgloseFactura, FechaRegContable and Pagos. It is listed in
	''' FacturaRespuestaType's XmlInclude attributes, so it can stand where the base type is
	''' expected, tagged with xsi:type.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class FacturaRespuestaInformadaClienteType
		Inherits FacturaRespuestaType

		''' <summary>
		''' The breakdown reuses the received-invoice layout, with the InversionSujetoPasivo and
		''' DesgloseIVA lists.
		''' </summary>
		Private desgloseFacturaField As DesgloseFacturaRecibidasType

		Private fechaRegContableField As String

		''' <summary>
		''' Pagos is a single FacturaARType object, not an array, so at most one Pagos element
		''' appears per response.
		''' </summary>
		Private pagosField As FacturaARType

		Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
			Get
				Return Me.desgloseFacturaField
			End Get
			Set
				Me.desgloseFacturaField = value
			End Set
		End Property

		Public Property FechaRegContable() As String
			Get
				Return Me.fechaRegContableField
			End Get
			Set
				Me.fechaRegContableField = value
			End Set
		End Property

		Public Property Pagos() As FacturaARType
			Get
				Return Me.pagosField
			End Get
			Set
				Me.pagosField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Each list is written as a wrapper element named after its property, and that wrapper
	''' contains DetalleIVA items.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class DesgloseFacturaRecibidasType
		''' <summary>
		''' Dos desgloses por factura. Opcionales
		''' </summary>
		Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

		''' <summary>
		''' Una factura a varios tipos de IVA: +3... condicional.: 10%, 21%, 4%, % recargo, etc
		''' </summary>
		Private desgloseIVAField() As DetalleIVARecibidaType

		''' <summary>
		''' With XmlArrayItem, a two-item array becomes an InversionSujetoPasivo element holding two
		''' DetalleIVA elements. IsNullable False means no xsi:nil is written for items, and a null
		''' array leaves out the wrapper altogether.
		''' </summary>
		<XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
		Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
			Get
				Return Me.inversionSujetoPasivoField
			End Get
			Set
				Me.inversionSujetoPasivoField = value
			End Set
		End Property

		''' <summary>
		''' Uses the same wrapper-and-item mapping as InversionSujetoPasivo, but its items are
		''' DetalleIVARecibidaType. Both lists use the item name DetalleIVA, so on reading only the
		''' wrapper name decides which item type is built.
		''' </summary>
		<XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
		Public Property DesgloseIVA() As DetalleIVARecibidaType()
			Get
				Return Me.desgloseIVAField
			End Get
			Set
				Me.desgloseIVAField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' One line of the InversionSujetoPasivo list. All five values are strings written verbatim: a
	''' value such as "21.00" goes out exactly as given, and CuotaSoportada is never checked against
	''' TipoImpositivo times BaseImponible.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class DetalleIVARecibida2Type

		Private tipoImpositivoField As String

		Private baseImponibleField As String

		Private cuotaSoportadaField As String

		Private tipoRecargoEquivalenciaField As String

		Private cuotaRecargoEquivalenciaField As String

		Public Property TipoImpositivo() As String
			Get
				Return Me.tipoImpositivoField
			End Get
			Set
				Me.tipoImpositivoField = value
			End Set
		End Property

		Public Property BaseImponible() As String
			Get
				Return Me.baseImponibleField
			End Get
			Set
				Me.baseImponibleField = value
			End Set
		End Property

		Public Property CuotaSoportada() As String
			Get
				Return Me.cuotaSoportadaField
			End Get
			Set
				Me.cuotaSoportadaField = value
			End Set
		End Property

		Public Property TipoRecargoEquivalencia() As String
			Get
				Return Me.tipoRecargoEquivalenciaField
			End Get
			Set
				Me.tipoRecargoEquivalenciaField = value
			End Set
		End Property

		Public Property CuotaRecargoEquivalencia() As String
			Get
				Return Me.cuotaRecargoEquivalenciaField
			End Get
			Set
				Me.cuotaRecargoEquivalenciaField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Line of the DesgloseIVA list. It has the same five fields as DetalleIVARecibida2Type, in the
	''' same order, followed by PorcentCompensacionREAGYP and ImporteCompensacionREAGYP.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 SerializableAttribute(),  _
 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
 DesignerCategoryAttribute("code")>  _
	Public Class DetalleIVARecibidaType

		Private tipoImpositivoField As String

		Private baseImponibleField As String

		Private cuotaSoportadaField As String

		Private tipoRecargoEquivalenciaField As String

		Private cuotaRecargoEquivalenciaField As String

		''' <summary>
		''' When this field and the next are left null, both elements are omitted, and the line then
		''' has the same shape as a DetalleIVARecibida2Type line.
		''' </summary>
		Private porcentCompensacionREAGYPField As String

		Private importeCompensacionREAGYPField As String

		Public Property TipoImpositivo() As String
			Get
				Return Me.tipoImpositivoField
			End Get
			Set
				Me.tipoImpositivoField = value
			End Set
		End Property

		Public Property BaseImponible() As String
			Get
				Return Me.baseImponibleField
			End Get
			Set
				Me.baseImponibleField = value
			End Set
		End Property

		Public Property CuotaSoportada() As String
			Get
				Return Me.cuotaSoportadaField
			End Get
			Set
				Me.cuotaSoportadaField = value
			End Set
		End Property

		Public Property TipoRecargoEquivalencia() As String
			Get
				Return Me.tipoRecargoEquivalenciaField
			End Get
			Set
				Me.tipoRecargoEquivalenciaField = value
			End Set
		End Property

		Public Property CuotaRecargoEquivalencia() As String
			Get
				Return Me.cuotaRecargoEquivalenciaField
			End Get
			Set
				Me.cuotaRecargoEquivalenciaField = value
			End Set
		End Property

		Public Property PorcentCompensacionREAGYP() As String
			Get
				Return Me.porcentCompensacionREAGYPField
			End Get
			Set
				Me.porcentCompensacionREAGYPField = value
			End Set
		End Property

		Public Property ImporteCompensacionREAGYP() As String
			Get
				Return Me.importeCompensacionREAGYPField
			End Get
			Set
				Me.importeCompensacionREAGYPField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Base body of invoice query responses. XmlInclude registers four derived types, so the
	''' serializer can read and write any of them through a FacturaRespuestaType reference, marking
	''' the concrete type with xsi:type. A new subclass must be added to this list; otherwise
	''' XmlSerializer throws when it meets that subclass through the base type.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
	 DesignerCategoryAttribute("code"), _
	 XmlInclude(GetType(FacturaRespuestaExpedidaType)), _
	 XmlInclude(GetType(FacturaRespuestaRecibidaType)), _
	 XmlInclude(GetType(FacturaRespuestaInformadaClienteType)), _
	 XmlInclude(GetType(FacturaRespuestaInformadaProveedorType))>  _
	Public Class FacturaRespuestaType

		''' <summary>
		''' TipoFactura has no Specified flag, so it is written on every serialization, unlike the
		''' optional enums further down.
		''' </summary>
		Private tipoFacturaField As ClaveTipoFacturaType

		Private tipoRectificativaField As ClaveTipoRectificativaType

		''' <summary>
		''' TipoRectificativa is written only when this flag is True. Assigning TipoRectificativa
		''' alone leaves the flag False, and the element is silently dropped.
		''' </summary>
		Private tipoRectificativaFieldSpecified As Boolean

		''' <summary>
		''' Both invoice lists are serialized as wrappers of IDFacturaAgrupada or
		''' IDFacturaRectificada items, as set on their properties. A null array omits its wrapper.
		''' </summary>
		Private facturasAgrupadasField() As IDFacturaARType

		Private facturasRectificadasField() As IDFacturaARType

		Private importeRectificacionField As DesgloseRectificacionType

		Private fechaOperacionField As String

		''' <summary>
		''' The main key has no flag and is always written. Each of the two additional keys below
		''' needs its own Specified flag set to True before it appears.
		''' </summary>
		Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

		Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

		Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

		Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

		Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

		Private numRegistroAcuerdoFacturacionField As String

		''' <summary>
		''' Amounts are strings passed through unchanged, so the decimal separator and precision are
		''' whatever the caller or the received XML supplied.
		''' </summary>
		Private importeTotalField As String

		Private baseImponibleACosteField As String

		Private descripcionOperacionField As String

		Private refExternaField As String

		''' <summary>
		''' This field is written only when its Specified flag is True, and it is written under the
		''' dotted element name given on its property.
		''' </summary>
		Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

		Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

		Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

		Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

		''' <summary>
		''' Macrodato appears in the XML only when MacrodatoSpecified is True. After reading, a
		''' False flag means the element was absent.
		''' </summary>
		Private macrodatoField As MacrodatoType

		Private macrodatoFieldSpecified As Boolean

		Public Property TipoFactura() As ClaveTipoFacturaType
			Get
				Return Me.tipoFacturaField
			End Get
			Set
				Me.tipoFacturaField = value
			End Set
		End Property

		Public Property TipoRectificativa() As ClaveTipoRectificativaType
			Get
				Return Me.tipoRectificativaField
			End Get
			Set
				Me.tipoRectificativaField = value
			End Set
		End Property

		<XmlIgnoreAttribute()>  _
		Public Property TipoRectificativaSpecified() As Boolean
			Get
				Return Me.tipoRectificativaFieldSpecified
			End Get
			Set
				Me.tipoRectificativaFieldSpecified = value
			End Set
		End Property

		<XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
		Public Property FacturasAgrupadas() As IDFacturaARType()
			Get
				Return Me.facturasAgrupadasField
			End Get
			Set
				Me.facturasAgrupadasField = value
			End Set
		End Property

		<XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
		Public Property FacturasRectificadas() As IDFacturaARType()
			Get
				Return Me.facturasRectificadasField
			End Get
			Set
				Me.facturasRectificadasField = value
			End Set
		End Property

		Public Property ImporteRectificacion() As DesgloseRectificacionType
			Get
				Return Me.importeRectificacionField
			End Get
			Set
				Me.importeRectificacionField = value
			End Set
		End Property

		Public Property FechaOperacion() As String
			Get
				Return Me.fechaOperacionField
			End Get
			Set
				Me.fechaOperacionField = value
			End Set
		End Property

		Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
			Get
				Return Me.claveRegimenEspecialOTrascendenciaField
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaField = value
			End Set
		End Property

		Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
			Get
				Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
			End Set
		End Property

		<XmlIgnoreAttribute()>  _
		Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
			Get
				Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
			End Set
		End Property

		Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
			Get
				Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
			End Set
		End Property

		<XmlIgnoreAttribute()>  _
		Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
			Get
				Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
			End Set
		End Property

		Public Property NumRegistroAcuerdoFacturacion() As String
			Get
				Return Me.numRegistroAcuerdoFacturacionField
			End Get
			Set
				Me.numRegistroAcuerdoFacturacionField = value
			End Set
		End Property

		Public Property ImporteTotal() As String
			Get
				Return Me.importeTotalField
			End Get
			Set
				Me.importeTotalField = value
			End Set
		End Property

		Public Property BaseImponibleACoste() As String
			Get
				Return Me.baseImponibleACosteField
			End Get
			Set
				Me.baseImponibleACosteField = value
			End Set
		End Property

		Public Property DescripcionOperacion() As String
			Get
				Return Me.descripcionOperacionField
			End Get
			Set
				Me.descripcionOperacionField = value
			End Set
		End Property

		Public Property RefExterna() As String
			Get
				Return Me.refExternaField
			End Get
			Set
				Me.refExternaField = value
			End Set
		End Property

		''' <summary>
		''' The XML name contains dots, which a VB identifier cannot hold, so this attribute maps
		''' the underscore-named property to FacturaSimplificadaArticulos7.2_7.3. Renaming the
		''' property leaves the element name unchanged; editing this string changes it.
		''' </summary>
		<XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
		Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
			Get
				Return Me.facturaSimplificadaArticulos72_73Field
			End Get
			Set
				Me.facturaSimplificadaArticulos72_73Field = value
			End Set
		End Property

		<XmlIgnoreAttribute()>  _
		Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
			Get
				Return Me.facturaSimplificadaArticulos72_73FieldSpecified
			End Get
			Set
				Me.facturaSimplificadaArticulos72_73FieldSpecified = value
			End Set
		End Property

		Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.entidadSucedidaField
			End Get
			Set
				Me.entidadSucedidaField = value
			End Set
		End Property

		Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
			Get
				Return Me.regPrevioGGEEoREDEMEoCompetenciaField
			End Get
			Set
				Me.regPrevioGGEEoREDEMEoCompetenciaField = value
			End Set
		End Property

		<XmlIgnoreAttribute()>  _
		Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
			Get
				Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
			End Get
			Set
				Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
			End Set
		End Property

		Public Property Macrodato() As MacrodatoType
			Get
				Return Me.macrodatoField
			End Get
			Set
				Me.macrodatoField = value
			End Set
		End Property

		<XmlIgnoreAttribute()>  _
		Public Property MacrodatoSpecified() As Boolean
			Get
				Return Me.macrodatoFieldSpecified
			End Get
			Set
				Me.macrodatoFieldSpecified = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Short invoice reference made of the series-number and issue date, with no issuer.
	''' FacturaRespuestaType uses it for both the grouped and the rectified invoice lists.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class IDFacturaARType

		Private numSerieFacturaEmisorField As String

		Private fechaExpedicionFacturaEmisorField As String

		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property

		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class


	''' <summary>
	''' Holds the rectified base, quota and surcharge quota as strings, reached through
	''' ImporteRectificacion on FacturaRespuestaType. Any field left null is omitted from the
	''' element.
	''' </summary>
	<DebuggerStepThroughAttribute(),  _
	 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 SerializableAttribute(),  _
	 XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
	 DesignerCategoryAttribute("code")>  _
	Public Class DesgloseRectificacionType

		Private baseRectificadaField As String

		Private cuotaRectificadaField As String

		Private cuotaRecargoRectificadoField As String

		Public Property BaseRectificada() As String
			Get
				Return Me.baseRectificadaField
			End Get
			Set
				Me.baseRectificadaField = value
			End Set
		End Property

		Public Property CuotaRectificada() As String
			Get
				Return Me.cuotaRectificadaField
			End Get
			Set
				Me.cuotaRectificadaField = value
			End Set
		End Property

		Public Property CuotaRecargoRectificado() As String
			Get
				Return Me.cuotaRecargoRectificadoField
			End Get
			Set
				Me.cuotaRecargoRectificadoField = value
			End Set
		End Property
	End Class

End Namespace
