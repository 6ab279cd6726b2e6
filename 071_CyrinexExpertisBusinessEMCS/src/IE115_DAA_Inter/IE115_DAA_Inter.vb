' Maps an IE101 XML message onto plain objects for System.Xml.Serialization. IE101Tipo holds a
' Cabecera, a Cuerpo and a Test attribute; the Cuerpo wraps a single EadTipo, and EadTipo gathers
' the section classes: acceptance, consignor, dispatch, import numbers, consignee, export, exempt
' body, transport, transport details, certificates, agri-food authority and Partida lines. Each
' class is only private fields behind get/set properties with no logic, so XmlSerializer drives
' the whole path, filling the properties on read and walking them again on write. Every type uses
' one XML namespace, whose literal is split at different points in different declarations but
' joins to the same string. Each class suffixed 1 maps through XmlType TypeName to the schema name
' without the suffix. FechaFactura and PresentacionDiferida each pair with a Specified flag that
' decides whether they are written.
Option Compare Text
Option Explicit On
Option Infer On
Option Strict On

Imports System.Xml
Imports System.Xml.Serialization


Namespace IE115_DAA_Inter


	' NOTA: El código generado puede requerir, al menos, .NET Framework 4.

	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="OrganizadorTransporteTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class OrganizadorTransporteTipo1

		''' <summary>
		''' XmlSerializer ignores these private fields and works through the public properties, so
		''' element names in the XML come from the property names: renaming a field changes nothing
		''' in the output, renaming a property does.
		''' </summary>
		Private paisField As String

		''' <summary>
		''' Backs NifIva, which carries DataType token and so maps to the schema's xs:token type,
		''' while Pais above has no DataType and maps to plain xs:string.
		''' </summary>
		Private nifIvaField As String

		Private nombreField As String

		Private calleNumeroField As String

		Private ciudadField As String

		Private codigoPostalField As String

		'''<comentarios/>
		Public Property Pais() As String
			Get
				' Returns Nothing until a value is assigned or until deserialization finds a Pais
				' element; XmlSerializer skips a Nothing string on write instead of emitting an
				' empty element.
				Return Me.paisField
			End Get
			Set(value As String)
				' Stores the value as given: no trimming, length or format check happens here, so
				' any schema limit on the value must be enforced by the caller before serializing.
				Me.paisField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property NifIva() As String
			Get
				Return Me.nifIvaField
			End Get
			Set(value As String)
				Me.nifIvaField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property Nombre() As String
			Get
				Return Me.nombreField
			End Get
			Set(value As String)
				Me.nombreField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property CalleNumero() As String
			Get
				Return Me.calleNumeroField
			End Get
			Set(value As String)
				Me.calleNumeroField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property Ciudad() As String
			Get
				Return Me.ciudadField
			End Get
			Set(value As String)
				Me.ciudadField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property CodigoPostal() As String
			Get
				Return Me.codigoPostalField
			End Get
			Set(value As String)
				' Like every setter in this file, this only assigns the field, with no change
				' notification or cross-field validation, so properties can be filled in any
				' order.
				Me.codigoPostalField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="DatosTransporteTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DatosTransporteTipo1

		''' <summary>
		''' Serialized in the order the properties are declared (ModoTransporte, DuracionTransporte,
		''' OrganizadorTransporte, InformacionComplementaria), so reordering the properties changes
		''' the element sequence in the output.
		''' </summary>
		Private modoTransporteField As String

		Private duracionTransporteField As String

		Private organizadorTransporteField As String

		Private informacionComplementariaField As String

		'''<comentarios/>
		Public Property ModoTransporte() As String
			Get
				Return Me.modoTransporteField
			End Get
			Set(value As String)
				Me.modoTransporteField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property DuracionTransporte() As String
			Get
				Return Me.duracionTransporteField
			End Get
			Set(value As String)
				Me.duracionTransporteField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property OrganizadorTransporte() As String
			Get
				' Here OrganizadorTransporte is a single string element, unlike the EadTipo
				' property of the same name, which holds a whole OrganizadorTransporteTipo1 object
				' with its own six fields.
				Return Me.organizadorTransporteField
			End Get
			Set(value As String)
				Me.organizadorTransporteField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property InformacionComplementaria() As String
			Get
				Return Me.informacionComplementariaField
			End Get
			Set(value As String)
				' Setting Nothing removes InformacionComplementaria from the next serialized
				' output, while setting an empty string writes an empty element instead.
				Me.informacionComplementariaField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="DatosExportacionTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DatosExportacionTipo1

		''' <summary>
		''' Only two values: AduanaExportacion typed as xs:token and PaisDestino as plain string;
		''' both stay Nothing, and so absent from the output, until assigned.
		''' </summary>
		Private aduanaExportacionField As String

		Private paisDestinoField As String

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property AduanaExportacion() As String
			Get
				Return Me.aduanaExportacionField
			End Get
			Set(value As String)
				Me.aduanaExportacionField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property PaisDestino() As String
			Get
				Return Me.paisDestinoField
			End Get
			Set(value As String)
				Me.paisDestinoField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="DatosDestinatarioTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DatosDestinatarioTipo1

		''' <summary>
		''' TipoDestino has no DataType and is written as xs:string; the other four properties of
		''' this class are declared as xs:token.
		''' </summary>
		Private tipoDestinoField As String

		Private destinatarioNifField As String

		Private destinatarioNombreField As String

		''' <summary>
		''' The property name DestinatarioSynolor is used verbatim as the XML element name, because
		''' no explicit element name is given on the attribute.
		''' </summary>
		Private destinatarioSynolorField As String

		Private lugarEntregaField As String

		'''<comentarios/>
		Public Property TipoDestino() As String
			Get
				Return Me.tipoDestinoField
			End Get
			Set(value As String)
				Me.tipoDestinoField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property DestinatarioNif() As String
			Get
				Return Me.destinatarioNifField
			End Get
			Set(value As String)
				Me.destinatarioNifField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property DestinatarioNombre() As String
			Get
				Return Me.destinatarioNombreField
			End Get
			Set(value As String)
				Me.destinatarioNombreField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property DestinatarioSynolor() As String
			Get
				Return Me.destinatarioSynolorField
			End Get
			Set(value As String)
				Me.destinatarioSynolorField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property LugarEntrega() As String
			Get
				Return Me.lugarEntregaField
			End Get
			Set(value As String)
				Me.lugarEntregaField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="DatosOrganismoExentoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DatosOrganismoExentoTipo1

		''' <summary>
		''' Both fields here are plain strings without a DataType, so neither is typed as xs:token
		''' in the mapping.
		''' </summary>
		Private tipoOrganismoField As String

		Private paisOrganismoField As String

		'''<comentarios/>
		Public Property TipoOrganismo() As String
			Get
				Return Me.tipoOrganismoField
			End Get
			Set(value As String)
				Me.tipoOrganismoField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property PaisOrganismo() As String
			Get
				Return Me.paisOrganismoField
			End Get
			Set(value As String)
				Me.paisOrganismoField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="DocumentosCertificadosTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DocumentosCertificadosTipo1

		Private tipoDocumentoField As String

		Private numeroDocumentoField As String

		''' <summary>
		''' Date is a value type, so this field defaults to Date.MinValue. With no Specified
		''' companion, FechaEmision is always written, even when the caller never set it.
		''' </summary>
		Private fechaEmisionField As Date

		Private organismoEmisorField As String

		'''<comentarios/>
		Public Property TipoDocumento() As String
			Get
				Return Me.tipoDocumentoField
			End Get
			Set(value As String)
				Me.tipoDocumentoField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property NumeroDocumento() As String
			Get
				Return Me.numeroDocumentoField
			End Get
			Set(value As String)
				Me.numeroDocumentoField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
		Public Property FechaEmision() As Date
			Get
				' With DataType date, XmlSerializer writes only the calendar part in yyyy-MM-dd
				' form and drops any time of day the Date value carries.
				Return Me.fechaEmisionField
			End Get
			Set(value As Date)
				Me.fechaEmisionField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property OrganismoEmisor() As String
			Get
				Return Me.organismoEmisorField
			End Get
			Set(value As String)
				Me.organismoEmisorField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="DetallesTransporteTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DetallesTransporteTipo1

		''' <summary>
		''' EadTipo holds these in an array, so one message can carry several
		''' DetallesTransporteTipo1 instances, each with its own five string fields.
		''' </summary>
		Private medioTransporteField As String

		Private paisMedioField As String

		Private identificacionMedioField As String

		Private unidadTransporteField As String

		Private precintoMedioField As String

		'''<comentarios/>
		Public Property MedioTransporte() As String
			Get
				Return Me.medioTransporteField
			End Get
			Set(value As String)
				Me.medioTransporteField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property PaisMedio() As String
			Get
				Return Me.paisMedioField
			End Get
			Set(value As String)
				Me.paisMedioField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property IdentificacionMedio() As String
			Get
				Return Me.identificacionMedioField
			End Get
			Set(value As String)
				Me.identificacionMedioField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property UnidadTransporte() As String
			Get
				Return Me.unidadTransporteField
			End Get
			Set(value As String)
				Me.unidadTransporteField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property PrecintoMedio() As String
			Get
				Return Me.precintoMedioField
			End Get
			Set(value As String)
				Me.precintoMedioField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="AutoridadAgroalimentariaTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class AutoridadAgroalimentariaTipo1

		''' <summary>
		''' All three fields are plain strings with no DataType, so none is typed as xs:token in the
		''' mapping.
		''' </summary>
		Private codigoAutoridadExpedicionField As String

		Private codigoAutoridadDestinoField As String

		Private cesionInformacionField As String

		'''<comentarios/>
		Public Property CodigoAutoridadExpedicion() As String
			Get
				Return Me.codigoAutoridadExpedicionField
			End Get
			Set(value As String)
				Me.codigoAutoridadExpedicionField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property CodigoAutoridadDestino() As String
			Get
				Return Me.codigoAutoridadDestinoField
			End Get
			Set(value As String)
				Me.codigoAutoridadDestinoField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property CesionInformacion() As String
			Get
				Return Me.cesionInformacionField
			End Get
			Set(value As String)
				Me.cesionInformacionField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="DatosExpedicionTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas" &
		"/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DatosExpedicionTipo1

		Private tipoOrigenField As TipoOrigenTipo

		Private numeroReferenciaField As String

		Private regimenFiscalField As String

		Private numeroFacturaField As String

		''' <summary>
		''' Paired with fechaFacturaFieldSpecified below: a Date cannot be Nothing, so the flag is
		''' what marks the invoice date as present or absent.
		''' </summary>
		Private fechaFacturaField As Date

		''' <summary>
		''' XmlSerializer finds the FechaFacturaSpecified property by naming convention. When it is
		''' False, the FechaFactura element is left out entirely, whatever date the field holds;
		''' when an input contains the element, deserialization sets it to True.
		''' </summary>
		Private fechaFacturaFieldSpecified As Boolean

		''' <summary>
		''' FechaExpedicion, unlike FechaFactura, has no Specified flag, so it is always written and
		''' carries Date.MinValue when never assigned.
		''' </summary>
		Private fechaExpedicionField As Date

		''' <summary>
		''' DataType time makes HoraExpedicion serialize only the time-of-day portion of this Date;
		''' its date part never reaches the XML.
		''' </summary>
		Private horaExpedicionField As Date

		''' <summary>
		''' Follows the same optional pattern as FechaFactura: PresentacionDiferida is emitted only
		''' while presentacionDiferidaFieldSpecified is True.
		''' </summary>
		Private presentacionDiferidaField As DiferidoTipo

		Private presentacionDiferidaFieldSpecified As Boolean

		Private autoridadFiscalField As String

		Private garantiaCirculacionField As String

		'''<comentarios/>
		Public Property TipoOrigen() As TipoOrigenTipo
			Get
				Return Me.tipoOrigenField
			End Get
			Set(value As TipoOrigenTipo)
				Me.tipoOrigenField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property NumeroReferencia() As String
			Get
				Return Me.numeroReferenciaField
			End Get
			Set(value As String)
				Me.numeroReferenciaField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property RegimenFiscal() As String
			Get
				Return Me.regimenFiscalField
			End Get
			Set(value As String)
				Me.regimenFiscalField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property NumeroFactura() As String
			Get
				Return Me.numeroFacturaField
			End Get
			Set(value As String)
				Me.numeroFacturaField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
		Public Property FechaFactura() As Date
			Get
				Return Me.fechaFacturaField
			End Get
			Set(value As Date)
				' Setting the date alone does not make it appear in the XML. For example, if
				' FechaFactura is assigned but FechaFacturaSpecified is left False, the output has
				' no FechaFactura element; the caller must set both.
				Me.fechaFacturaField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property FechaFacturaSpecified() As Boolean
			Get
				' XmlIgnore keeps this flag out of the XML itself; its only effect is to steer
				' whether FechaFactura is emitted.
				Return Me.fechaFacturaFieldSpecified
			End Get
			Set(value As Boolean)
				Me.fechaFacturaFieldSpecified = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
		Public Property FechaExpedicion() As Date
			Get
				Return Me.fechaExpedicionField
			End Get
			Set(value As Date)
				Me.fechaExpedicionField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="time")> _
		Public Property HoraExpedicion() As Date
			Get
				Return Me.horaExpedicionField
			End Get
			Set(value As Date)
				Me.horaExpedicionField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property PresentacionDiferida() As DiferidoTipo
			Get
				Return Me.presentacionDiferidaField
			End Get
			Set(value As DiferidoTipo)
				Me.presentacionDiferidaField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property PresentacionDiferidaSpecified() As Boolean
			Get
				Return Me.presentacionDiferidaFieldSpecified
			End Get
			Set(value As Boolean)
				' Setting this to True while PresentacionDiferida was never assigned writes the
				' default value of DiferidoTipo, so assign the value before raising the flag.
				Me.presentacionDiferidaFieldSpecified = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property AutoridadFiscal() As String
			Get
				Return Me.autoridadFiscalField
			End Get
			Set(value As String)
				Me.autoridadFiscalField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property GarantiaCirculacion() As String
			Get
				Return Me.garantiaCirculacionField
			End Get
			Set(value As String)
				Me.garantiaCirculacionField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="DatosExpedidorTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" &
		"at/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DatosExpedidorTipo1

		''' <summary>
		''' Three xs:token strings, written in the order NIF, name, Synolor; any left Nothing is
		''' omitted from the output.
		''' </summary>
		Private expedidorNifField As String

		Private expedidorNombreField As String

		Private expedidorSynolorField As String

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property ExpedidorNif() As String
			Get
				Return Me.expedidorNifField
			End Get
			Set(value As String)
				Me.expedidorNifField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property ExpedidorNombre() As String
			Get
				Return Me.expedidorNombreField
			End Get
			Set(value As String)
				Me.expedidorNombreField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property ExpedidorSynolor() As String
			Get
				Return Me.expedidorSynolorField
			End Get
			Set(value As String)
				Me.expedidorSynolorField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" &
		"at/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class DatosAceptacionTipo

		''' <summary>
		''' This class has no TypeName, so its schema type name is the class name
		''' DatosAceptacionTipo itself, and renaming the class would change the mapped type name.
		''' </summary>
		Private arcField As String

		Private arcSecuenciaField As String

		Private csvField As String

		''' <summary>
		''' FechaValidacion and HoraValidacion are separate Date fields, the first serialized as a
		''' date only and the second as a time only, so a single timestamp must be assigned to both
		''' properties to get both parts into the XML.
		''' </summary>
		Private fechaValidacionField As Date

		Private horaValidacionField As Date

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property Arc() As String
			Get
				Return Me.arcField
			End Get
			Set(value As String)
				Me.arcField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property ArcSecuencia() As String
			Get
				Return Me.arcSecuenciaField
			End Get
			Set(value As String)
				Me.arcSecuenciaField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
		Public Property Csv() As String
			Get
				Return Me.csvField
			End Get
			Set(value As String)
				Me.csvField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
		Public Property FechaValidacion() As Date
			Get
				Return Me.fechaValidacionField
			End Get
			Set(value As Date)
				Me.fechaValidacionField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute(DataType:="time")> _
		Public Property HoraValidacion() As Date
			Get
				Return Me.horaValidacionField
			End Get
			Set(value As Date)
				Me.horaValidacionField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" &
		"at/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class EadTipo

		''' <summary>
		''' Each section of the EAD is a separate reference that may be Nothing. Any section left
		''' Nothing is omitted on write, and sections absent from the input stay Nothing after
		''' reading, so code walking an EadTipo must check each one.
		''' </summary>
		Private datosAceptacionField As DatosAceptacionTipo

		Private datosExpedidorField As DatosExpedidorTipo1

		Private datosExpedicionField As DatosExpedicionTipo1

		''' <summary>
		''' Maps to a wrapper element DatosImportacion holding one NumeroDua child per string. For
		''' example, an array {"A","B"} becomes a DatosImportacion element with two NumeroDua
		''' children, while Nothing omits the wrapper.
		''' </summary>
		Private datosImportacionField() As String

		Private datosDestinatarioField As DatosDestinatarioTipo1

		Private datosExportacionField As DatosExportacionTipo1

		Private datosOrganismoExentoField As DatosOrganismoExentoTipo1

		Private datosTransporteField As DatosTransporteTipo1

		Private organizadorTransporteField As OrganizadorTransporteTipo1

		''' <summary>
		''' XmlElement on an array means no wrapper element: each DetallesTransporteTipo1 is written
		''' as a sibling DetallesTransporte element directly inside Ead, so an array of two gives
		''' two consecutive DetallesTransporte elements.
		''' </summary>
		Private detallesTransporteField() As DetallesTransporteTipo1

		''' <summary>
		''' Uses the same unwrapped layout as DetallesTransporte: each certificate becomes its own
		''' DocumentosCertificados element inside Ead.
		''' </summary>
		Private documentosCertificadosField() As DocumentosCertificadosTipo1

		Private autoridadAgroalimentariaField As AutoridadAgroalimentariaTipo1

		''' <summary>
		''' Partida lines follow the same unwrapped pattern and are written last, because Partida is
		''' the last property declared.
		''' </summary>
		Private partidaField() As PartidaTipo1

		'''<comentarios/>
		Public Property DatosAceptacion() As DatosAceptacionTipo
			Get
				' Declared first, so DatosAceptacion is written as the first child of Ead when
				' set; the properties that follow keep their declaration order in the output.
				Return Me.datosAceptacionField
			End Get
			Set(value As DatosAceptacionTipo)
				Me.datosAceptacionField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property DatosExpedidor() As DatosExpedidorTipo1
			Get
				Return Me.datosExpedidorField
			End Get
			Set(value As DatosExpedidorTipo1)
				Me.datosExpedidorField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property DatosExpedicion() As DatosExpedicionTipo1
			Get
				Return Me.datosExpedicionField
			End Get
			Set(value As DatosExpedicionTipo1)
				Me.datosExpedicionField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlArrayItemAttribute("NumeroDua", DataType:="token", IsNullable:=false)> _
		Public Property DatosImportacion() As String()
			Get
				Return Me.datosImportacionField
			End Get
			Set(value As String())
				' IsNullable False on the item attribute means Nothing entries in this array are
				' skipped rather than written as nil NumeroDua elements.
				Me.datosImportacionField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property DatosDestinatario() As DatosDestinatarioTipo1
			Get
				Return Me.datosDestinatarioField
			End Get
			Set(value As DatosDestinatarioTipo1)
				Me.datosDestinatarioField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property DatosExportacion() As DatosExportacionTipo1
			Get
				Return Me.datosExportacionField
			End Get
			Set(value As DatosExportacionTipo1)
				Me.datosExportacionField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property DatosOrganismoExento() As DatosOrganismoExentoTipo1
			Get
				Return Me.datosOrganismoExentoField
			End Get
			Set(value As DatosOrganismoExentoTipo1)
				Me.datosOrganismoExentoField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property DatosTransporte() As DatosTransporteTipo1
			Get
				Return Me.datosTransporteField
			End Get
			Set(value As DatosTransporteTipo1)
				Me.datosTransporteField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property OrganizadorTransporte() As OrganizadorTransporteTipo1
			Get
				Return Me.organizadorTransporteField
			End Get
			Set(value As OrganizadorTransporteTipo1)
				Me.organizadorTransporteField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute("DetallesTransporte")> _
		Public Property DetallesTransporte() As DetallesTransporteTipo1()
			Get
				Return Me.detallesTransporteField
			End Get
			Set(value As DetallesTransporteTipo1())
				' The array reference is stored as it is, not copied, so changing its elements
				' after assignment changes what the next serialization writes.
				Me.detallesTransporteField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute("DocumentosCertificados")> _
		Public Property DocumentosCertificados() As DocumentosCertificadosTipo1()
			Get
				Return Me.documentosCertificadosField
			End Get
			Set(value As DocumentosCertificadosTipo1())
				Me.documentosCertificadosField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property AutoridadAgroalimentaria() As AutoridadAgroalimentariaTipo1
			Get
				Return Me.autoridadAgroalimentariaField
			End Get
			Set(value As AutoridadAgroalimentariaTipo1)
				Me.autoridadAgroalimentariaField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlElementAttribute("Partida")> _
		Public Property Partida() As PartidaTipo1()
			Get
				Return Me.partidaField
			End Get
			Set(value As PartidaTipo1())
				Me.partidaField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute(TypeName:="CuerpoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" &
		"at/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class CuerpoTipo1

		''' <summary>
		''' Cuerpo adds one nesting level: the serialized body contains a single Ead element holding
		''' the EadTipo and nothing else.
		''' </summary>
		Private eadField As EadTipo

		'''<comentarios/>
		Public Property Ead() As EadTipo
			Get
				Return Me.eadField
			End Get
			Set(value As EadTipo)
				Me.eadField = value
			End Set
		End Property
	End Class

	'''<comentarios/>
	<Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" &
		"at/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd"), _
	 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 Global.System.SerializableAttribute(), _
	 Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
	 Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
	Partial Public Class IE101Tipo

		''' <summary>
		''' Cabecera and Cuerpo are child elements written in that order, while Test below is
		''' written as an attribute.
		''' </summary>
		Private cabeceraField As CabeceraTipo

		Private cuerpoField As CuerpoTipo1

		''' <summary>
		''' XmlAttribute puts Test on the IE101 element itself rather than as a child element, and
		''' leaving it Nothing omits the attribute.
		''' </summary>
		Private testField As String

		'''<comentarios/>
		Public Property Cabecera() As CabeceraTipo
			Get
				Return Me.cabeceraField
			End Get
			Set(value As CabeceraTipo)
				Me.cabeceraField = value
			End Set
		End Property

		'''<comentarios/>
		Public Property Cuerpo() As CuerpoTipo1
			Get
				Return Me.cuerpoField
			End Get
			Set(value As CuerpoTipo1)
				Me.cuerpoField = value
			End Set
		End Property

		'''<comentarios/>
		<Global.System.Xml.Serialization.XmlAttributeAttribute()> _
		Public Property Test() As String
			Get
				Return Me.testField
			End Get
			Set(value As String)
				Me.testField = value
			End Set
		End Property
	End Class


End Namespace
