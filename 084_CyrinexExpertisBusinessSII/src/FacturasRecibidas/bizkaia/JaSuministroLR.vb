' Defines serializable data classes that XmlSerializer maps to and from XML: record payloads that
' inherit RegistroSii, query wrappers that inherit ConsultaInformacion, an invoice hierarchy
' rooted at FacturaType, and one response record with no base class. No class holds logic. Each
' property only stores and returns a private field, so the XML's shape comes entirely from the
' serialization attributes and from the order in which members are declared. Optional elements are
' gated by paired Boolean XxxSpecified properties, which the caller must set to True for the
' element to be written. Amounts and dates are kept as strings and written exactly as given, so
' their formatting is the caller's job.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace FacturasRecibidas.bizkaia
	
	''' <summary>
	''' Record class that adds a counterparty, a total amount and an EntidadSucedida party after
	''' whatever RegistroSii contributes. XmlSerializer writes base-class elements before derived
	''' ones, and then these three in declaration order, so reordering the properties changes the
	''' element order in the output. DebuggerStepThrough makes stepping in the debugger pass over
	''' these accessors.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> Public Class LRCobrosMetalicoType
		Inherits RegistroSii
		
		''' <summary>
		''' A null counterparty leaves the Contraparte element out. The serializer omits null
		''' reference-type members that are not marked nullable.
		''' </summary>
		Private contraparteField As PersonaFisicaJuridicaType
		
		''' <summary>
		''' Held as text rather than a number. Whatever string is assigned, for example "1500.00",
		''' is written unchanged, so the decimal separator and scale are decided by the caller. Null
		''' omits the element.
		''' </summary>
		Private importeTotalField As String
		
		''' <summary>
		''' Optional in the same way as Contraparte: leaving it null drops the element, and nothing
		''' here requires either one to be set.
		''' </summary>
		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
		
		''' <summary>
		''' A plain pass-through with no validation or copying. The caller's object is stored by
		''' reference, so later changes to that object show up when this record is serialized.
		''' </summary>
		Public Property Contraparte() As PersonaFisicaJuridicaType
			Get
				Return Me.contraparteField
			End Get
			Set(ByVal value As PersonaFisicaJuridicaType)
				Me.contraparteField = value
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
		
		Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.entidadSucedidaField
			End Get
			Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
				Me.entidadSucedidaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Counterpart of LRAgenciasViajesType that carries only Contraparte on top of the RegistroSii
	''' members. There is no amount or EntidadSucedida property, so those values cannot be sent
	''' through this class.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> Public Class LRBajaAgenciasViajesType
		Inherits RegistroSii
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		Public Property Contraparte() As PersonaFisicaJuridicaType
			Get
				Return Me.contraparteField
			End Get
			Set(ByVal value As PersonaFisicaJuridicaType)
				Me.contraparteField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Has the same three members in the same order as LRCobrosMetalicoType, but it is a separate
	''' class. Code typed for one of them does not accept the other.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> Public Class LRAgenciasViajesType
		Inherits RegistroSii
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		''' <summary>
		''' As in LRCobrosMetalicoType, the amount is an unparsed string that is written exactly as
		''' given.
		''' </summary>
		Private importeTotalField As String
		
		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
		
		Public Property Contraparte() As PersonaFisicaJuridicaType
			Get
				Return Me.contraparteField
			End Get
			Set(ByVal value As PersonaFisicaJuridicaType)
				Me.contraparteField = value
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
		
		Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
			Get
				Return Me.entidadSucedidaField
			End Get
			Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
				Me.entidadSucedidaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Identifies an item by an IDFacturaComunitariaType invoice key plus a free-text
	''' IdentificacionBien, with an optional RefExterna. Unlike LRBienesInversionType, it carries no
	''' BienDeInversionType payload.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> Public Class LRBajaBienesInversionType
		Inherits RegistroSii
		
		Private iDFacturaField As IDFacturaComunitariaType
		
		''' <summary>
		''' Free text with no format or length check in this class. Null omits the element.
		''' </summary>
		Private identificacionBienField As String
		
		''' <summary>
		''' Optional external reference. Null leaves the element out, and the value is never read by
		''' anything in this file.
		''' </summary>
		Private refExternaField As String
		
		Public Property IDFactura() As IDFacturaComunitariaType
			Get
				Return Me.iDFacturaField
			End Get
			Set(ByVal value As IDFacturaComunitariaType)
				Me.iDFacturaField = value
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
		
		Public Property RefExterna() As String
			Get
				Return Me.refExternaField
			End Get
			Set(ByVal value As String)
				Me.refExternaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Pairs the same IDFacturaComunitariaType key used by LRBajaBienesInversionType with a single
	''' BienDeInversionType payload. BienesInversion is not an array, so one instance holds exactly
	''' one item and several items need several records.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> Public Class LRBienesInversionType
		Inherits RegistroSii
		
		Private iDFacturaField As IDFacturaComunitariaType
		
		Private bienesInversionField As BienDeInversionType
		
		Public Property IDFactura() As IDFacturaComunitariaType
			Get
				Return Me.iDFacturaField
			End Get
			Set(ByVal value As IDFacturaComunitariaType)
				Me.iDFacturaField = value
			End Set
		End Property
		
		Public Property BienesInversion() As BienDeInversionType
			Get
				Return Me.bienesInversionField
			End Get
			Set(ByVal value As BienDeInversionType)
				Me.bienesInversionField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Minimal record: an invoice key of IDFacturaRecibidaNombreBCType and an optional RefExterna,
	''' with no invoice body.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> Public Class LRBajaRecibidasType
		Inherits RegistroSii
		
		Private iDFacturaField As IDFacturaRecibidaNombreBCType
		
		Private refExternaField As String
		
		Public Property IDFactura() As IDFacturaRecibidaNombreBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set(ByVal value As IDFacturaRecibidaNombreBCType)
				Me.iDFacturaField = value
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
	End Class
	
	''' <summary>
	''' Same shape as LRBajaRecibidasType, except that the key is typed as IDFacturaExpedidaBCType.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> Public Class LRBajaExpedidasType
		Inherits RegistroSii
		
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		Private refExternaField As String
		
		Public Property IDFactura() As IDFacturaExpedidaBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set(ByVal value As IDFacturaExpedidaBCType)
				Me.iDFacturaField = value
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
	End Class
	
	''' <summary>
	''' Full record for one invoice: an IDFacturaExpedidaType key followed by a FacturaExpedidaType
	''' body. FacturaExpedidaType is mapped to a different XmlType namespace, so the children inside
	''' the FacturaExpedida element are qualified with that namespace rather than this class's.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> Public Class LRfacturasEmitidasType
		Inherits RegistroSii
		
		Private iDFacturaField As IDFacturaExpedidaType
		
		Private facturaExpedidaField As FacturaExpedidaType
		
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
	
	''' <summary>
	''' Invoice body extending FacturaType. The serializer writes every FacturaType element first
	''' and these members after them. Five members are gated by Specified flags:
	''' EmitidaPorTercerosODestinatario,
	''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas, VariosDestinatarios, Cupon
	''' and FacturaSinIdentifDestinatarioAritculo61d. The others have no flag.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Public Class FacturaExpedidaType
		Inherits FacturaType
		
		Private datosInmuebleField() As DatosInmuebleType
		
		''' <summary>
		''' Another amount kept as unparsed text and written verbatim. Null omits it.
		''' </summary>
		Private importeTransmisionInmueblesSujetoAIVAField As String
		
		Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
		
		''' <summary>
		''' Backing store for EmitidaPorTercerosODestinatarioSpecified. The serializer reads and
		''' writes the public property, not this field, and sets the property to True when it finds
		''' the element while reading.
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
		
		Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose
		
		''' <summary>
		''' Written as a DatosInmueble wrapper with one DetalleInmueble child per entry. A null
		''' array omits the wrapper and an empty array writes an empty wrapper. Because IsNullable
		''' is False, null entries are skipped instead of being written as nil elements.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)> _
		Public Property DatosInmueble() As DatosInmuebleType()
			Get
				Return Me.datosInmuebleField
			End Get
			Set(ByVal value As DatosInmuebleType())
				Me.datosInmuebleField = value
			End Set
		End Property
		
		Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
			Get
				Return Me.importeTransmisionInmueblesSujetoAIVAField
			End Get
			Set(ByVal value As String)
				Me.importeTransmisionInmueblesSujetoAIVAField = value
			End Set
		End Property
		
		''' <summary>
		''' Written only when EmitidaPorTercerosODestinatarioSpecified is True. Assigning this
		''' property does not set the flag, so a value assigned without the flag is silently left
		''' out of the output.
		''' </summary>
		Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
			Get
				Return Me.emitidaPorTercerosODestinatarioField
			End Get
			Set(ByVal value As EmitidaPorTercerosType)
				Me.emitidaPorTercerosODestinatarioField = value
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps the flag itself out of the XML, while the serializer still uses the
		''' Specified suffix to decide whether the sibling element is written. For example, a value
		''' with the flag False produces no element; the same value with the flag True is written.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
			Get
				Return Me.emitidaPorTercerosODestinatarioFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.emitidaPorTercerosODestinatarioFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' Uses the same EmitidaPorTercerosType as EmitidaPorTercerosODestinatario but is a
		''' separate element with its own flag. Setting one flag has no effect on the other.
		''' </summary>
		Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
			Get
				Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
			End Get
			Set(ByVal value As EmitidaPorTercerosType)
				Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
			End Set
		End Property
		
		''' <summary>
		''' Gates the element above in the same way; it defaults to False, so a freshly created
		''' instance writes neither of the two EmitidaPorTercerosType elements.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
			Get
				Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' Follows the same gating rule: VariosDestinatariosSpecified must be True for this element
		''' to appear.
		''' </summary>
		Public Property VariosDestinatarios() As VariosDestinatariosType
			Get
				Return Me.variosDestinatariosField
			End Get
			Set(ByVal value As VariosDestinatariosType)
				Me.variosDestinatariosField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property VariosDestinatariosSpecified() As Boolean
			Get
				Return Me.variosDestinatariosFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.variosDestinatariosFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' Written only when CuponSpecified is True, whatever value Cupon holds.
		''' </summary>
		Public Property Cupon() As CuponType
			Get
				Return Me.cuponField
			End Get
			Set(ByVal value As CuponType)
				Me.cuponField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property CuponSpecified() As Boolean
			Get
				Return Me.cuponFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.cuponFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' The XML element name contains dots, which a VB identifier cannot, so the name is fixed
		''' by this attribute. Renaming the property leaves the XML unchanged, while editing the
		''' attribute changes what is read and written.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
		Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
			Get
				Return Me.facturaSinIdentifDestinatarioAritculo61dField
			End Get
			Set(ByVal value As CompletaSinDestinatarioType)
				Me.facturaSinIdentifDestinatarioAritculo61dField = value
			End Set
		End Property
		
		''' <summary>
		''' Gates the dotted element above. The flag keeps the property name without the dots,
		''' because the serializer matches flags by property name, not by element name.
		''' </summary>
		<System.Xml.Serialization.XmlIgnoreAttribute()> _
		Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
			Get
				Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
			End Set
		End Property
		
		''' <summary>
		''' No Specified flag, so a non-null counterparty is always written. It comes after the
		''' flagged members above and before TipoDesglose.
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
		''' Holds a wrapper whose single Item decides which breakdown element appears inside
		''' TipoDesglose. Null omits TipoDesglose entirely.
		''' </summary>
		Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
			Get
				Return Me.tipoDesgloseField
			End Get
			Set(ByVal value As FacturaExpedidaTypeTipoDesglose)
				Me.tipoDesgloseField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Declared as an anonymous type, so it has no named schema type of its own and appears only as
	''' the content of the TipoDesglose element. It models a choice between two breakdown forms
	''' carried in one member.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Public Class FacturaExpedidaTypeTipoDesglose
		
		''' <summary>
		''' Typed as Object because it holds one of two unrelated classes. Nothing in this class
		''' checks the type of the assigned value.
		''' </summary>
		Private itemField As Object
		
		''' <summary>
		''' The serializer picks the element name from the runtime type: a TipoSinDesgloseType is
		''' written as DesgloseFactura, and a TipoConDesgloseType as DesgloseTipoOperacion. When
		''' reading, the element name decides which type is created. Assigning any other type makes
		''' serialization fail with an InvalidOperationException, and Nothing writes neither
		''' element.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
		 System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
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
	''' Shared invoice fields for FacturaRecibidaType and FacturaExpedidaType. The XmlInclude
	''' attributes let a member or serializer declared as FacturaType carry either subclass, which
	''' is written with an xsi:type attribute naming it. Another subclass would need its own
	''' XmlInclude here before it could be serialized through a FacturaType reference.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)), _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))> Public Class FacturaType
		
		''' <summary>
		''' Unlike TipoRectificativa, TipoFactura has no Specified flag, so it is not gated the way
		''' that member is.
		''' </summary>
		Private tipoFacturaField As ClaveTipoFacturaType
		
		Private tipoRectificativaField As ClaveTipoRectificativaType
		
		''' <summary>
		''' Default False, so TipoRectificativa is left out of the XML until this flag is set, even
		''' if a value has been assigned.
		''' </summary>
		Private tipoRectificativaFieldSpecified As Boolean
		
		Private facturasAgrupadasField() As IDFacturaARType
		
		Private facturasRectificadasField() As IDFacturaARType
		
		Private importeRectificacionField As DesgloseRectificacionType
		
		Private fechaOperacionField As String
		
		Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
		
		Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
		
		Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
		
		Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
		
		Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
		
		Private numRegistroAcuerdoFacturacionField As String
		
		Private importeTotalField As String
		
		Private baseImponibleACosteField As String
		
		Private descripcionOperacionField As String
		
		Private refExternaField As String
		
		Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
		
		Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
		
		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
		
		Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
		
		Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
		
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
		''' Written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada child per entry.
		''' FacturasRectificadas below uses the same IDFacturaARType items under different wrapper
		''' and item names, so in the XML the two lists are told apart only by those names.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)> _
		Public Property FacturasAgrupadas() As IDFacturaARType()
			Get
				Return Me.facturasAgrupadasField
			End Get
			Set(ByVal value As IDFacturaARType())
				Me.facturasAgrupadasField = value
			End Set
		End Property
		
		''' <summary>
		''' Follows the same array rules as FacturasAgrupadas: null omits the wrapper, and an empty
		''' array writes an empty FacturasRectificadas element.
		''' </summary>
		<System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)> _
		Public Property FacturasRectificadas() As IDFacturaARType()
			Get
				Return Me.facturasRectificadasField
			End Get
			Set(ByVal value As IDFacturaARType())
				Me.facturasRectificadasField = value
			End Set
		End Property
		
		''' <summary>
		''' No flag; a null reference leaves the element out.
		''' </summary>
		Public Property ImporteRectificacion() As DesgloseRectificacionType
			Get
				Return Me.importeRectificacionField
			End Get
			Set(ByVal value As DesgloseRectificacionType)
				Me.importeRectificacionField = value
			End Set
		End Property
		
		''' <summary>
		''' Date held as a string and written as given. No date format is applied or checked here.
		''' </summary>
		Public Property FechaOperacion() As String
			Get
				Return Me.fechaOperacionField
			End Get
			Set(ByVal value As String)
				Me.fechaOperacionField = value
			End Set
		End Property
		
		''' <summary>
		''' The main key has no flag, while the two additional keys each have one. Only the
		''' additional keys can be switched off independently of their value.
		''' </summary>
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
		
		''' <summary>
		''' The flags are independent. For example, assigning Adicional1 without setting this flag
		''' leaves Adicional1 out of the XML, and setting Adicional2Specified while this one is
		''' False writes Adicional2 on its own.
		''' </summary>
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
		
		''' <summary>
		''' Free text, written as given; null omits it.
		''' </summary>
		Public Property NumRegistroAcuerdoFacturacion() As String
			Get
				Return Me.numRegistroAcuerdoFacturacionField
			End Get
			Set(ByVal value As String)
				Me.numRegistroAcuerdoFacturacionField = value
			End Set
		End Property
		
		''' <summary>
		''' ImporteTotal and BaseImponibleACoste are text amounts written verbatim. "100,00" and
		''' "100.00" would be emitted differently, because nothing here parses or normalises them.
		''' </summary>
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
		
		''' <summary>
		''' DescripcionOperacion is not length-checked or trimmed here, so its text goes into the
		''' XML unchanged.
		''' </summary>
		Public Property DescripcionOperacion() As String
			Get
				Return Me.descripcionOperacionField
			End Get
			Set(ByVal value As String)
				Me.descripcionOperacionField = value
			End Set
		End Property
		
		''' <summary>
		''' Optional reference string. RefExterna also appears on several LR record classes, but
		''' those are separate members and nothing links them to this one.
		''' </summary>
		Public Property RefExterna() As String
			Get
				Return Me.refExternaField
			End Get
			Set(ByVal value As String)
				Me.refExternaField = value
			End Set
		End Property
		
		''' <summary>
		''' The element name contains dots and an underscore, so this attribute, not the property
		''' name, defines the XML name used for reading and writing.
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
		''' Default False: FacturaSimplificadaArticulos72_73 is omitted until this flag is set.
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
		
		''' <summary>
		''' Has the same type as the EntidadSucedida on LRCobrosMetalicoType and
		''' LRAgenciasViajesType. Those are distinct members, and setting one does not fill the
		''' others.
		''' </summary>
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
		''' Gates RegPrevioGGEEoREDEMEoCompetencia. Assigning a value alone is not enough to have it
		''' written.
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
		
		''' <summary>
		''' The last FacturaType element. Because base-class members are written first, a subclass's
		''' first element follows directly after this one.
		''' </summary>
		Public Property Macrodato() As MacrodatoType
			Get
				Return Me.macrodatoField
			End Get
			Set(ByVal value As MacrodatoType)
				Me.macrodatoField = value
			End Set
		End Property
		
		''' <summary>
		''' Gates Macrodato in the same way as the other Specified flags in this class.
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
	''' Received-invoice body extending FacturaType. The base elements come first, then
	''' DesgloseFactura, Contraparte, FechaRegContable and CuotaDeducible in that order. None of the
	''' added members has a Specified flag.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Public Class FacturaRecibidaType
		Inherits FacturaType
		
		''' <summary>
		''' A single fixed breakdown type, unlike the two-way choice that FacturaExpedidaType offers
		''' through TipoDesglose.
		''' </summary>
		Private desgloseFacturaField As DesgloseFacturaRecibidasType
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		''' <summary>
		''' Date text written as given, with no parsing.
		''' </summary>
		Private fechaRegContableField As String
		
		''' <summary>
		''' Amount kept as unparsed text, so its formatting is whatever the caller assigned.
		''' </summary>
		Private cuotaDeducibleField As String
		
		Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
			Get
				Return Me.desgloseFacturaField
			End Get
			Set(ByVal value As DesgloseFacturaRecibidasType)
				Me.desgloseFacturaField = value
			End Set
		End Property
		
		Public Property Contraparte() As PersonaFisicaJuridicaType
			Get
				Return Me.contraparteField
			End Get
			Set(ByVal value As PersonaFisicaJuridicaType)
				Me.contraparteField = value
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
		
		''' <summary>
		''' Pass-through like every other accessor here; null omits CuotaDeducible.
		''' </summary>
		Public Property CuotaDeducible() As String
			Get
				Return Me.cuotaDeducibleField
			End Get
			Set(ByVal value As String)
				Me.cuotaDeducibleField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Query wrapper that inherits ConsultaInformacion and adds one FiltroConsulta typed for this
	''' query. The five LRConsulta classes that follow repeat this shape with other filter types.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> Public Class LRConsultaAgenciasViajesType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Null omits the filter element. Whatever the base class adds is written before it.
		''' </summary>
		Private filtroConsultaField As LRFiltroAgenciasViajesType
		
		Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
			Get
				Return Me.filtroConsultaField
			End Get
			Set(ByVal value As LRFiltroAgenciasViajesType)
				Me.filtroConsultaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Same shape as LRConsultaAgenciasViajesType, with the filter typed as
	''' LRFiltroCobrosMetalicoType.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> Public Class LRConsultaCobrosMetalicoType
		Inherits ConsultaInformacion
		
		Private filtroConsultaField As LRFiltroCobrosMetalicoType
		
		Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
			Get
				Return Me.filtroConsultaField
			End Get
			Set(ByVal value As LRFiltroCobrosMetalicoType)
				Me.filtroConsultaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Same shape, with the filter typed as LRFiltroDetOperIntracomunitariasType.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> Public Class LRConsultaDetOperIntracomunitariasType
		Inherits ConsultaInformacion
		
		Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType
		
		Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
			Get
				Return Me.filtroConsultaField
			End Get
			Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
				Me.filtroConsultaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Same shape, with the filter typed as LRFiltroBienInversionType.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> Public Class LRConsultaBienesInversionType
		Inherits ConsultaInformacion
		
		Private filtroConsultaField As LRFiltroBienInversionType
		
		Public Property FiltroConsulta() As LRFiltroBienInversionType
			Get
				Return Me.filtroConsultaField
			End Get
			Set(ByVal value As LRFiltroBienInversionType)
				Me.filtroConsultaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Same shape, with the filter typed as LRFiltroEmitidasType.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> Public Class LRConsultaEmitidasType
		Inherits ConsultaInformacion
		
		Private filtroConsultaField As LRFiltroEmitidasType
		
		Public Property FiltroConsulta() As LRFiltroEmitidasType
			Get
				Return Me.filtroConsultaField
			End Get
			Set(ByVal value As LRFiltroEmitidasType)
				Me.filtroConsultaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Same shape, with the filter typed as LRFiltroRecibidasType.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> Public Class LRConsultaRecibidasType
		Inherits ConsultaInformacion
		
		Private filtroConsultaField As LRFiltroRecibidasType
		
		Public Property FiltroConsulta() As LRFiltroRecibidasType
			Get
				Return Me.filtroConsultaField
			End Get
			Set(ByVal value As LRFiltroRecibidasType)
				Me.filtroConsultaField = value
			End Set
		End Property
	End Class
	
	''' <summary>
	''' Response record with no Inherits clause. Its XML consists only of these seven elements in
	''' declaration order, and none of them is gated by a Specified flag.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
	 System.SerializableAttribute(), _
	 System.Diagnostics.DebuggerStepThroughAttribute(), _
	 System.ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> Public Class RespuestaOperacionesSegurosBajaType
		
		''' <summary>
		''' Typed by a class whose name is built from this class's name, which is how nested
		''' anonymous schema types are named elsewhere in this file.
		''' </summary>
		Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		Private claveOperacionField As ClaveOperacionType
		
		''' <summary>
		''' No flag accompanies EstadoRegistro, so it is written whenever the serializer considers
		''' it present.
		''' </summary>
		Private estadoRegistroField As EstadoRegistroType
		
		Private codigoErrorRegistroField As String
		
		Private descripcionErrorRegistroField As String
		
		Private cSVField As String
		
		Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
			Get
				Return Me.periodoLiquidacionField
			End Get
			Set(ByVal value As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion)
				Me.periodoLiquidacionField = value
			End Set
		End Property
		
		Public Property Contraparte() As PersonaFisicaJuridicaType
			Get
				Return Me.contraparteField
			End Get
			Set(ByVal value As PersonaFisicaJuridicaType)
				Me.contraparteField = value
			End Set
		End Property
		
		Public Property ClaveOperacion() As ClaveOperacionType
			Get
				Return Me.claveOperacionField
			End Get
			Set(ByVal value As ClaveOperacionType)
				Me.claveOperacionField = value
			End Set
		End Property
		
		Public Property EstadoRegistro() As EstadoRegistroType
			Get
				Return Me.estadoRegistroField
			End Get
			Set(ByVal value As EstadoRegistroType)
				Me.estadoRegistroField = value
			End Set
		End Property
		
		''' <summary>
		''' DataType integer marks the schema type as xsd:integer while the value stays a String. A
		''' code is kept as text, with no numeric conversion in this class.
		''' </summary>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
		Public Property CodigoErrorRegistro() As String
			Get
				Return Me.codigoErrorRegistroField
			End Get
			Set(ByVal value As String)
				Me.codigoErrorRegistroField = value
			End Set
		End Property
		
		''' <summary>
		''' Free text, stored and returned unchanged.
		''' </summary>
		Public Property DescripcionErrorRegistro() As String
			Get
				Return Me.descripcionErrorRegistroField
			End Get
			Set(ByVal value As String)
				Me.descripcionErrorRegistroField = value
			End Set
		End Property
		
		''' <summary>
		''' Plain string; null omits the element.
		''' </summary>
		Public Property CSV() As String
			Get
				Return Me.cSVField
			End Get
			Set(ByVal value As String)
				Me.cSVField = value
			End Set
		End Property
	End Class
	
End Namespace
