' Defines plain data classes that XmlSerializer maps to and from elements in four schema
' namespaces: SuministroInformacion.xsd, SuministroLR.xsd, ConsultaLR.xsd and
' RespuestaSuministro.xsd. Every property is a field-backed getter and setter with no checks, so
' the XML shape comes entirely from the serialization attributes. FacturaType holds the members
' shared by FacturaRecibidaType and FacturaExpedidaType and names both through XmlInclude, so
' either can stand where a FacturaType is expected; LRfacturasEmitidasType wraps a
' FacturaExpedidaType. Optional members come with an XmlIgnore'd ...Specified flag that callers
' must set next to the value, because the serializer skips the element whenever that flag is
' False. The LRConsulta classes each add one filter to ConsultaInformacion, and the Respuesta
' classes carry per-record state, error code, error text and CSV.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace OpIntracomunitarias.gipuzkoa
''' <summary>
''' Extends FacturaType with four members that only this variant carries. XmlSerializer writes the
''' inherited FacturaType elements before these, so a document built from this class lists the
''' shared block first and then DesgloseFactura, Contraparte, FechaRegContable and CuotaDeducible.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class FacturaRecibidaType
	Inherits FacturaType
	
	''' <summary>
	''' A reference type with no Specified flag, so a Nothing value simply leaves the element out on
	''' write; after a read it stays Nothing when the element was absent.
	''' </summary>
	Private desgloseFacturaField As DesgloseFacturaRecibidasType
	
	''' <summary>
	''' This field is separate from FacturaExpedidaType.contraparteField even though both have the
	''' same name and type. Code holding only a FacturaType reference must cast to the concrete
	''' class before it can reach Contraparte.
	''' </summary>
	Private contraparteField As PersonaFisicaJuridicaType
	
	''' <summary>
	''' Kept as text, so the serializer neither parses nor formats it; whatever date layout the
	''' caller stores is written out character for character.
	''' </summary>
	Private fechaRegContableField As String
	
	''' <summary>
	''' An amount held as a String. No decimal conversion happens here: a value such as "21.00" goes
	''' out exactly as given, and so would "21,00", so callers must build the text in the layout the
	''' schema expects.
	''' </summary>
	Private cuotaDeducibleField As String
	
	''' <summary>
	''' Replacing the breakdown object swaps the whole reference; the previous instance is no longer
	''' reachable through this class.
	''' </summary>
	Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
		Get
			Return Me.desgloseFacturaField
		End Get
		Set
			Me.desgloseFacturaField = value
		End Set
	End Property
	
	Public Property Contraparte() As PersonaFisicaJuridicaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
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
	
	''' <summary>
	''' An empty string is still written as an empty element, while Nothing drops the element
	''' entirely.
	''' </summary>
	Public Property CuotaDeducible() As String
		Get
			Return Me.cuotaDeducibleField
		End Get
		Set
			Me.cuotaDeducibleField = value
		End Set
	End Property
End Class

''' <summary>
''' The common base of both invoice variants. The two XmlInclude attributes register the derived
''' classes with XmlSerializer, so a member declared as FacturaType that holds a FacturaRecibidaType
''' or FacturaExpedidaType is written with an xsi:type marker and read back as the same subclass.
''' Without them, serializing a derived instance through a base-typed member raises
''' InvalidOperationException.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))>  _
Public Class FacturaType
	
	''' <summary>
	''' No companion Specified flag exists for this member, unlike TipoRectificativa below, so the
	''' serializer decides whether to emit it from the value alone.
	''' </summary>
	Private tipoFacturaField As ClaveTipoFacturaType
	
	Private tipoRectificativaField As ClaveTipoRectificativaType
	
	''' <summary>
	''' Paired with tipoRectificativaField. It starts False, so a freshly built object omits
	''' TipoRectificativa even after the value is assigned, until this flag is also set to True.
	''' </summary>
	Private tipoRectificativaFieldSpecified As Boolean
	
	''' <summary>
	''' The array is stored by reference, not copied: changes a caller makes to the array after
	''' assigning it still show up when the object is serialized.
	''' </summary>
	Private facturasAgrupadasField() As IDFacturaARType
	
	Private facturasRectificadasField() As IDFacturaARType
	
	''' <summary>
	''' A nested object that is written only when it is not Nothing; no flag controls it.
	''' </summary>
	Private importeRectificacionField As DesgloseRectificacionType
	
	''' <summary>
	''' Text, like every date and amount in these classes, so no culture conversion applies.
	''' </summary>
	Private fechaOperacionField As String
	
	Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
	
	Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
	
	''' <summary>
	''' Same pattern as the other flags: on read the serializer sets it to True when the Adicional1
	''' element is present. A caller that edits a deserialized object must clear it to remove the
	''' element.
	''' </summary>
	Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
	
	Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
	
	''' <summary>
	''' Independent of the Adicional1 flag. Setting only this one writes Adicional2 without
	''' Adicional1, and nothing in this class stops that combination.
	''' </summary>
	Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
	
	Private numRegistroAcuerdoFacturacionField As String
	
	''' <summary>
	''' The total is a String, so no sum over the breakdown lines is checked or computed here; if
	''' the breakdown and this total disagree, the mismatch goes out unchanged.
	''' </summary>
	Private importeTotalField As String
	
	Private baseImponibleACosteField As String
	
	Private descripcionOperacionField As String
	
	Private refExternaField As String
	
	''' <summary>
	''' The backing field for the element whose XML name contains dots; the property name differs
	''' from the element name because dots are not allowed in a Visual Basic identifier.
	''' </summary>
	Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
	
	Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
	
	Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
	
	Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
	
	''' <summary>
	''' Must be True for RegPrevioGGEEoREDEMEoCompetencia to appear in the output; the default False
	''' hides it.
	''' </summary>
	Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
	
	Private macrodatoField As MacrodatoType
	
	''' <summary>
	''' Controls whether Macrodato is emitted, exactly like the other Specified flags in this class.
	''' </summary>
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
	
	''' <summary>
	''' XmlIgnore keeps the flag itself from becoming an element; XmlSerializer still finds it by
	''' the name pattern TipoRectificativa + "Specified" and uses it to decide whether
	''' TipoRectificativa is written.
	''' </summary>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property TipoRectificativaSpecified() As Boolean
		Get
			Return Me.tipoRectificativaFieldSpecified
		End Get
		Set
			Me.tipoRectificativaFieldSpecified = value
		End Set
	End Property
	
	''' <summary>
	''' Serialized as a wrapper element FacturasAgrupadas holding one IDFacturaAgrupada child per
	''' array entry. With IsNullable False, Nothing entries inside the array produce no child rather
	''' than an xsi:nil one. A Nothing array omits the wrapper, while an empty array writes an empty
	''' wrapper.
	''' </summary>
	<System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
	Public Property FacturasAgrupadas() As IDFacturaARType()
		Get
			Return Me.facturasAgrupadasField
		End Get
		Set
			Me.facturasAgrupadasField = value
		End Set
	End Property
	
	''' <summary>
	''' Same wrapper-and-item layout as FacturasAgrupadas, using IDFacturaRectificada as the child
	''' name. Both arrays share the item type IDFacturaARType, so the same instances may be placed
	''' in either list.
	''' </summary>
	<System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
	Public Property FacturasRectificadas() As IDFacturaARType()
		Get
			Return Me.facturasRectificadasField
		End Get
		Set
			Me.facturasRectificadasField = value
		End Set
	End Property
	
	''' <summary>
	''' Written as a single nested element; it is not tied to TipoRectificativaSpecified, so it can
	''' go out even when TipoRectificativa is suppressed.
	''' </summary>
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
	
	''' <summary>
	''' Has to be True for ClaveRegimenEspecialOTrascendenciaAdicional1 to be serialized. The
	''' property name must stay exactly the value property's name plus "Specified", or the
	''' serializer stops linking the two.
	''' </summary>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
	
	''' <summary>
	''' Stored and emitted verbatim. For example, a caller that formats 1210 with two decimals sets
	''' "1210.00", and that exact text becomes the element content.
	''' </summary>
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
	''' Maps the property to the element named "FacturaSimplificadaArticulos7.2_7.3". Renaming the
	''' property is harmless, but changing this string changes the element the serializer writes and
	''' expects to read.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
	Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
		Get
			Return Me.facturaSimplificadaArticulos72_73Field
		End Get
		Set
			Me.facturaSimplificadaArticulos72_73Field = value
		End Set
	End Property
	
	''' <summary>
	''' On deserialization this becomes True only when the dotted element name above is matched in
	''' the input.
	''' </summary>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
		Get
			Return Me.facturaSimplificadaArticulos72_73FieldSpecified
		End Get
		Set
			Me.facturaSimplificadaArticulos72_73FieldSpecified = value
		End Set
	End Property
	
	''' <summary>
	''' A nested reference object with no flag; leaving it Nothing omits the element.
	''' </summary>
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
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
	
	''' <summary>
	''' Last of the base-class flags. Because base members are written before derived ones,
	''' Macrodato is the final shared element ahead of any subclass elements.
	''' </summary>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
''' Extends FacturaType with the members only this variant carries, several of them optional with
''' their own Specified flags. The serializer emits the inherited elements first, then these in the
''' order declared below, ending with Contraparte and TipoDesglose.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaType
	Inherits FacturaType
	
	''' <summary>
	''' A property-detail array that serializes as a DatosInmueble wrapper with DetalleInmueble
	''' children; Nothing entries are skipped because the item is declared non-nullable.
	''' </summary>
	Private datosInmuebleField() As DatosInmuebleType
	
	Private importeTransmisionInmueblesSujetoAIVAField As String
	
	Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
	
	''' <summary>
	''' Companion flag for EmitidaPorTercerosODestinatario; it defaults to False, so the element
	''' stays out until the caller sets it.
	''' </summary>
	Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
	
	Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
	
	''' <summary>
	''' Controls output of the gas-market member below in the same way. It is separate from the flag
	''' above even though both values share the EmitidaPorTercerosType type.
	''' </summary>
	Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
	
	Private variosDestinatariosField As VariosDestinatariosType
	
	''' <summary>
	''' Gate for VariosDestinatarios; setting the value without this flag writes nothing.
	''' </summary>
	Private variosDestinatariosFieldSpecified As Boolean
	
	Private cuponField As CuponType
	
	''' <summary>
	''' Gate for Cupon, following the same Specified rule.
	''' </summary>
	Private cuponFieldSpecified As Boolean
	
	Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
	
	''' <summary>
	''' Gate for the element with the dotted name "FacturaSinIdentifDestinatarioAritculo6.1.d".
	''' </summary>
	Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
	
	''' <summary>
	''' Declared again in this subclass instead of in FacturaType, so its element is written after
	''' all inherited elements and after the optional members above.
	''' </summary>
	Private contraparteField As PersonaFisicaJuridicaType
	
	''' <summary>
	''' Holds the wrapper whose single Item decides which breakdown element appears; a Nothing
	''' wrapper omits TipoDesglose altogether.
	''' </summary>
	Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose
	
	''' <summary>
	''' The array is stored by reference; later edits to the caller's array affect what is
	''' serialized.
	''' </summary>
	<System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
	Public Property DatosInmueble() As DatosInmuebleType()
		Get
			Return Me.datosInmuebleField
		End Get
		Set
			Me.datosInmuebleField = value
		End Set
	End Property
	
	Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
		Get
			Return Me.importeTransmisionInmueblesSujetoAIVAField
		End Get
		Set
			Me.importeTransmisionInmueblesSujetoAIVAField = value
		End Set
	End Property
	
	Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
		Get
			Return Me.emitidaPorTercerosODestinatarioField
		End Get
		Set
			Me.emitidaPorTercerosODestinatarioField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
		Get
			Return Me.emitidaPorTercerosODestinatarioFieldSpecified
		End Get
		Set
			Me.emitidaPorTercerosODestinatarioFieldSpecified = value
		End Set
	End Property
	
	Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
		Get
			Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
		End Get
		Set
			Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
		Get
			Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
		End Get
		Set
			Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
		End Set
	End Property
	
	Public Property VariosDestinatarios() As VariosDestinatariosType
		Get
			Return Me.variosDestinatariosField
		End Get
		Set
			Me.variosDestinatariosField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property VariosDestinatariosSpecified() As Boolean
		Get
			Return Me.variosDestinatariosFieldSpecified
		End Get
		Set
			Me.variosDestinatariosFieldSpecified = value
		End Set
	End Property
	
	Public Property Cupon() As CuponType
		Get
			Return Me.cuponField
		End Get
		Set
			Me.cuponField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property CuponSpecified() As Boolean
		Get
			Return Me.cuponFieldSpecified
		End Get
		Set
			Me.cuponFieldSpecified = value
		End Set
	End Property
	
	''' <summary>
	''' The element name keeps the spelling "Aritculo" and the dots exactly as written here; the
	''' serializer matches it character for character when reading.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
	Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
		Get
			Return Me.facturaSinIdentifDestinatarioAritculo61dField
		End Get
		Set
			Me.facturaSinIdentifDestinatarioAritculo61dField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
		Get
			Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
		End Get
		Set
			Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
		End Set
	End Property
	
	Public Property Contraparte() As PersonaFisicaJuridicaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
		End Set
	End Property
	
	''' <summary>
	''' Callers fill this by creating a FacturaExpedidaTypeTipoDesglose and assigning one of the two
	''' accepted breakdown types to its Item.
	''' </summary>
	Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
		Get
			Return Me.tipoDesgloseField
		End Get
		Set
			Me.tipoDesgloseField = value
		End Set
	End Property
End Class

''' <summary>
''' Wraps an XML choice between two elements. AnonymousType marks it as a type nested inside its
''' parent's schema definition, so it has no top-level schema name of its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaTypeTipoDesglose
	
	''' <summary>
	''' Declared as Object so that either breakdown class can be held. Only the two types listed on
	''' Item are accepted by the serializer.
	''' </summary>
	Private itemField As Object
	
	''' <summary>
	''' The element name follows the runtime type of Item: a TipoSinDesgloseType is written as
	''' DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion, and reading reverses the
	''' mapping. Any other type makes XmlSerializer throw InvalidOperationException, and Nothing
	''' writes no child.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
	 System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
	Public Property Item() As Object
		Get
			Return Me.itemField
		End Get
		Set
			Me.itemField = value
		End Set
	End Property
End Class

''' <summary>
''' Adds an invoice identifier and an external reference to RegistroSii under the SuministroLR.xsd
''' namespace. It carries no FacturaType payload, only the identification needed to point at an
''' existing record.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
Public Class LRBajaExpedidasType
	Inherits RegistroSii
	
	''' <summary>
	''' Uses IDFacturaExpedidaBCType, which is a different class from the IDFacturaExpedidaType used
	''' by LRfacturasEmitidasType, so identifier objects cannot be passed between the two records
	''' without conversion.
	''' </summary>
	Private iDFacturaField As IDFacturaExpedidaBCType
	
	''' <summary>
	''' The same external-reference text that FacturaType also carries, here stored at record level
	''' because no FacturaType is attached.
	''' </summary>
	Private refExternaField As String
	
	Public Property IDFactura() As IDFacturaExpedidaBCType
		Get
			Return Me.iDFacturaField
		End Get
		Set
			Me.iDFacturaField = value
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
End Class

''' <summary>
''' Pairs an IDFacturaExpedidaType identifier with a full FacturaExpedidaType body on top of
''' RegistroSii. The two members are independent references, and nothing here checks that they
''' describe the same invoice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
Public Class LRfacturasEmitidasType
	Inherits RegistroSii
	
	Private iDFacturaField As IDFacturaExpedidaType
	
	Private facturaExpedidaField As FacturaExpedidaType
	
	Public Property IDFactura() As IDFacturaExpedidaType
		Get
			Return Me.iDFacturaField
		End Get
		Set
			Me.iDFacturaField = value
		End Set
	End Property
	
	''' <summary>
	''' Declared as FacturaExpedidaType rather than FacturaType, so the element is written without
	''' an xsi:type marker when an instance of exactly that class is assigned.
	''' </summary>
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
''' Each LRConsulta class below follows the same shape: it extends ConsultaInformacion with one
''' FiltroConsulta property whose type selects what the filter can express. This one uses
''' LRFiltroAgenciasViajesType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRConsultaAgenciasViajesType
	Inherits ConsultaInformacion
	
	Private filtroConsultaField As LRFiltroAgenciasViajesType
	
	Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
		Get
			Return Me.filtroConsultaField
		End Get
		Set
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Same shape as the class above, with LRFiltroCobrosMetalicoType as the filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRConsultaCobrosMetalicoType
	Inherits ConsultaInformacion
	
	Private filtroConsultaField As LRFiltroCobrosMetalicoType
	
	Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
		Get
			Return Me.filtroConsultaField
		End Get
		Set
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Same shape, with LRFiltroDetOperIntracomunitariasType as the filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRConsultaDetOperIntracomunitariasType
	Inherits ConsultaInformacion
	
	Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType
	
	Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
		Get
			Return Me.filtroConsultaField
		End Get
		Set
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Same shape, with LRFiltroBienInversionType as the filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRConsultaBienesInversionType
	Inherits ConsultaInformacion
	
	Private filtroConsultaField As LRFiltroBienInversionType
	
	Public Property FiltroConsulta() As LRFiltroBienInversionType
		Get
			Return Me.filtroConsultaField
		End Get
		Set
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Same shape, with LRFiltroEmitidasType as the filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRConsultaEmitidasType
	Inherits ConsultaInformacion
	
	Private filtroConsultaField As LRFiltroEmitidasType
	
	Public Property FiltroConsulta() As LRFiltroEmitidasType
		Get
			Return Me.filtroConsultaField
		End Get
		Set
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' Same shape, with LRFiltroRecibidasType as the filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRConsultaRecibidasType
	Inherits ConsultaInformacion
	
	Private filtroConsultaField As LRFiltroRecibidasType
	
	Public Property FiltroConsulta() As LRFiltroRecibidasType
		Get
			Return Me.filtroConsultaField
		End Get
		Set
			Me.filtroConsultaField = value
		End Set
	End Property
End Class

''' <summary>
''' One per-record result in the RespuestaSuministro.xsd namespace: the period, the counterpart, an
''' operation key, the record state, an error code and text, and a CSV value. Unlike the other two
''' Respuesta classes it also carries ClaveOperacion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
Public Class RespuestaOperacionesSegurosBajaType
	
	''' <summary>
	''' The period is a nested class used only by this response type, so it cannot be shared with
	''' the other Respuesta classes even though they have the same shape.
	''' </summary>
	Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
	
	Private contraparteField As PersonaFisicaJuridicaType
	
	Private claveOperacionField As ClaveOperacionType
	
	Private estadoRegistroField As EstadoRegistroType
	
	Private codigoErrorRegistroField As String
	
	Private descripcionErrorRegistroField As String
	
	''' <summary>
	''' Kept as plain text and not parsed here; it may be Nothing when the reply carries no CSV
	''' element.
	''' </summary>
	Private cSVField As String
	
	Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
		Get
			Return Me.periodoLiquidacionField
		End Get
		Set
			Me.periodoLiquidacionField = value
		End Set
	End Property
	
	Public Property Contraparte() As PersonaFisicaJuridicaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
		End Set
	End Property
	
	Public Property ClaveOperacion() As ClaveOperacionType
		Get
			Return Me.claveOperacionField
		End Get
		Set
			Me.claveOperacionField = value
		End Set
	End Property
	
	Public Property EstadoRegistro() As EstadoRegistroType
		Get
			Return Me.estadoRegistroField
		End Get
		Set
			Me.estadoRegistroField = value
		End Set
	End Property
	
	''' <summary>
	''' DataType "integer" makes the schema type xs:integer while the value stays a String, so
	''' digits pass through as text rather than becoming a .NET number.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
	Public Property CodigoErrorRegistro() As String
		Get
			Return Me.codigoErrorRegistroField
		End Get
		Set
			Me.codigoErrorRegistroField = value
		End Set
	End Property
	
	Public Property DescripcionErrorRegistro() As String
		Get
			Return Me.descripcionErrorRegistroField
		End Get
		Set
			Me.descripcionErrorRegistroField = value
		End Set
	End Property
	
	Public Property CSV() As String
		Get
			Return Me.cSVField
		End Get
		Set
			Me.cSVField = value
		End Set
	End Property
End Class

''' <summary>
''' Anonymous nested type for the period of RespuestaOperacionesSegurosBajaType. It is identical in
''' members to the other PeriodoLiquidacion classes, but it is a separate class, so instances are
''' not assignable across them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
	
	''' <summary>
	''' The year is held as text and is not converted to a number.
	''' </summary>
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
''' Per-record result like RespuestaOperacionesSegurosBajaType but without ClaveOperacion, so its
''' elements are period, counterpart, state, error code, error text and CSV.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
Public Class RespuestaAgenciasViajesBajaType
	
	Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
	
	Private contraparteField As PersonaFisicaJuridicaType
	
	Private estadoRegistroField As EstadoRegistroType
	
	Private codigoErrorRegistroField As String
	
	Private descripcionErrorRegistroField As String
	
	Private cSVField As String
	
	Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
		Get
			Return Me.periodoLiquidacionField
		End Get
		Set
			Me.periodoLiquidacionField = value
		End Set
	End Property
	
	Public Property Contraparte() As PersonaFisicaJuridicaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
		End Set
	End Property
	
	Public Property EstadoRegistro() As EstadoRegistroType
		Get
			Return Me.estadoRegistroField
		End Get
		Set
			Me.estadoRegistroField = value
		End Set
	End Property
	
	''' <summary>
	''' Same xs:integer mapping on a String as in the other response classes.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
	Public Property CodigoErrorRegistro() As String
		Get
			Return Me.codigoErrorRegistroField
		End Get
		Set
			Me.codigoErrorRegistroField = value
		End Set
	End Property
	
	Public Property DescripcionErrorRegistro() As String
		Get
			Return Me.descripcionErrorRegistroField
		End Get
		Set
			Me.descripcionErrorRegistroField = value
		End Set
	End Property
	
	Public Property CSV() As String
		Get
			Return Me.cSVField
		End Get
		Set
			Me.cSVField = value
		End Set
	End Property
End Class

''' <summary>
''' Period class tied to RespuestaAgenciasViajesBajaType; the same members as the other two, but a
''' distinct type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
	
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
''' Same members as RespuestaAgenciasViajesBajaType, with its own nested period class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
Public Class RespuestaMetalicoBajaType
	
	Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion
	
	Private contraparteField As PersonaFisicaJuridicaType
	
	Private estadoRegistroField As EstadoRegistroType
	
	Private codigoErrorRegistroField As String
	
	Private descripcionErrorRegistroField As String
	
	Private cSVField As String
	
	Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
		Get
			Return Me.periodoLiquidacionField
		End Get
		Set
			Me.periodoLiquidacionField = value
		End Set
	End Property
	
	Public Property Contraparte() As PersonaFisicaJuridicaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
		End Set
	End Property
	
	Public Property EstadoRegistro() As EstadoRegistroType
		Get
			Return Me.estadoRegistroField
		End Get
		Set
			Me.estadoRegistroField = value
		End Set
	End Property
	
	''' <summary>
	''' Error code kept as text under an xs:integer schema type, matching the other Respuesta
	''' classes.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
	Public Property CodigoErrorRegistro() As String
		Get
			Return Me.codigoErrorRegistroField
		End Get
		Set
			Me.codigoErrorRegistroField = value
		End Set
	End Property
	
	Public Property DescripcionErrorRegistro() As String
		Get
			Return Me.descripcionErrorRegistroField
		End Get
		Set
			Me.descripcionErrorRegistroField = value
		End Set
	End Property
	
	''' <summary>
	''' CSV value for this record, stored as received; Nothing when the element is absent.
	''' </summary>
	Public Property CSV() As String
		Get
			Return Me.cSVField
		End Get
		Set
			Me.cSVField = value
		End Set
	End Property
End Class

End Namespace
