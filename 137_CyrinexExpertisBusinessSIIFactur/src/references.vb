' Defines the data holders that XmlSerializer maps to and from the elements of the SII messages:
' register entries deriving from RegistroSii, query requests deriving from ConsultaInformacion, a
' shared invoice body FacturaType with issued and received subclasses, and a per-record response
' entry. Each class only keeps values in private fields behind get/set properties, with no
' validation or conversion, so amounts, dates and years travel as exactly the strings the caller
' assigns. Data reaches the XML by nesting: LRfacturasEmitidasType, for example, holds an
' identifier and a FacturaExpedidaType, which carries FacturaType's common elements plus its own.
' Many optional members are paired with XmlIgnore'd Specified flags that the serializer consults
' before writing them, so a caller must set the value and its flag together.
Imports System.Xml.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols

''' <summary>
''' Register entry that adds three elements after whatever RegistroSii contributes; XmlSerializer
''' writes base-class members first and then these in declaration order, so moving a property here
''' changes the element order in the output.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRAgenciasViajesType
    Inherits RegistroSii

    ''' <summary>
    ''' Counterpart of the entry, using the same PersonaFisicaJuridicaType as the invoice bodies and
    ''' the response entry, so one built object can be reused across them.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Kept as String, so no rounding or culture-based number formatting is applied; assigning
    ''' "1234.50" writes exactly 1234.50, and the caller is responsible for the decimal separator
    ''' and precision.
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
''' Identifies an invoice through IDFacturaComunitariaType and an item through free text; unlike
''' LRBienesInversionType, which shares the identifier type, it carries RefExterna instead of a
''' BienDeInversionType body.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaBienesInversionType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Free-text item identification, written unchanged; nothing here checks it against the
    ''' BienDeInversionType data sent by LRBienesInversionType.
    ''' </summary>
    Private identificacionBienField As String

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
''' Pairs the identifier type also used by LRBajaBienesInversionType with a BienDeInversionType
''' body, so an identifier built for one of these entries fits the other without conversion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBienesInversionType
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
''' Two-element entry whose IDFactura is IDFacturaRecibidaNombreBCType; LRBajaExpedidasType has the
''' same shape but a different identifier type, so the two entries are not interchangeable.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaRecibidasType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' Caller-chosen reference text, carried as given; several entry types and FacturaType declare
    ''' their own RefExterna, each serialized within its own parent element.
    ''' </summary>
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
''' Counterpart of LRBajaRecibidasType for issued invoices, differing only in the
''' IDFacturaExpedidaBCType identifier.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaExpedidasType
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
''' Issued-invoice entry: IDFactura is written first, then the FacturaExpedida element, whose
''' children start with everything FacturaType declares.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRfacturasEmitidasType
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
''' Issued-invoice body. Five of its members have Specified flags that default to False, so those
''' five stay out of the XML until the caller sets each flag, even when a value has been assigned.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaType
    Inherits FacturaType

    ''' <summary>
    ''' Backing array for DatosInmueble; Nothing and an empty array are both valid states, and they
    ''' serialize differently as described on the property.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType

    Private importeTransmisionInmueblesSujetoAIVAField As String

    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

    ''' <summary>
    ''' Defaults to False, which keeps EmitidaPorTercerosODestinatario out of the output until set.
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
    ''' Holds the choice wrapper whose Item decides which breakdown element is written.
    ''' </summary>
    Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Written as a DatosInmueble wrapper element containing one DetalleInmueble child per array
    ''' entry; IsNullable False means a Nothing entry is skipped rather than written as a nil
    ''' element, and a Nothing array leaves the wrapper out entirely.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>  _
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
            Return Me.datosInmuebleField
        End Get
        Set(ByVal value As DatosInmuebleType())
            Me.datosInmuebleField = value
        End Set
    End Property

    ''' <summary>
    ''' Amount kept as text, so whatever string is assigned is written unchanged.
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
    ''' The serializer reads this flag to decide whether to write EmitidaPorTercerosODestinatario
    ''' and sets it to True when that element is present on reading; XmlIgnore keeps the flag itself
    ''' out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' No XmlElement override, so the element name is the property name itself; renaming this
    ''' property renames the element the schema expects.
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
    ''' Gate for the previous property: False omits that element, True writes it whatever its value.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written only when VariosDestinatariosSpecified is True.
    ''' </summary>
    Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set(ByVal value As VariosDestinatariosType)
            Me.variosDestinatariosField = value
        End Set
    End Property

    ''' <summary>
    ''' Same flag pattern as the other Specified members; after deserialization, True means the
    ''' element was present in the input.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written only when CuponSpecified is True.
    ''' </summary>
    Public Property Cupon() As CuponType
        Get
            Return Me.cuponField
        End Get
        Set(ByVal value As CuponType)
            Me.cuponField = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set to True together with Cupon, or the assigned value is silently left out of the
    ''' output.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cuponFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The schema's element name contains dots, which a VB identifier cannot, so this attribute
    ''' fixes the XML name; renaming the property does not change the element, while editing the
    ''' string here does.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set(ByVal value As CompletaSinDestinatarioType)
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property

    ''' <summary>
    ''' Gates the dotted-name element above in the same way as the other Specified flags.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Declared here, not on FacturaType, so it is written after all inherited elements and just
    ''' before TipoDesglose; FacturaRecibidaType declares its own Contraparte separately.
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
    ''' Last child of the issued-invoice body; its content is the single breakdown element chosen
    ''' through FacturaExpedidaTypeTipoDesglose.Item.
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
''' Anonymous XML type: it has no named schema type and exists only as the content of the
''' TipoDesglose element, wrapping one of two alternative breakdowns.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Holds either a TipoConDesgloseType or a TipoSinDesgloseType; typed as Object so one member
    ''' can carry either alternative.
    ''' </summary>
    Private itemField As Object

    ''' <summary>
    ''' Choice between two elements: the serializer writes DesgloseTipoOperacion when Item holds a
    ''' TipoConDesgloseType and DesgloseFactura when it holds a TipoSinDesgloseType, and on reading
    ''' creates the type matching the element name. An object of an unlisted type cannot be written,
    ''' and Nothing writes neither element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
     System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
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
''' Common invoice body. The XmlInclude attributes let a member declared as FacturaType hold either
''' subclass: the serializer then writes an xsi:type attribute naming the subclass and recreates
''' that subclass on reading.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
Public Class FacturaType

    Private tipoFacturaField As ClaveTipoFacturaType

    ''' <summary>
    ''' Written only when TipoRectificativaSpecified is True, so a non-corrective invoice simply
    ''' leaves the flag False.
    ''' </summary>
    Private tipoRectificativaField As ClaveTipoRectificativaType

    Private tipoRectificativaFieldSpecified As Boolean

    ''' <summary>
    ''' Array of invoice identifiers; shares IDFacturaARType with facturasRectificadasField, so the
    ''' same identifier objects fit either list.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType

    Private facturasRectificadasField() As IDFacturaARType

    Private importeRectificacionField As DesgloseRectificacionType

    ''' <summary>
    ''' Date held as text; nothing here parses or formats it, so the caller supplies the exact
    ''' string the message should carry.
    ''' </summary>
    Private fechaOperacionField As String

    ''' <summary>
    ''' The main key has no Specified flag while the two additional keys below do, so only the
    ''' additional keys can be switched off through a flag.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

    ''' <summary>
    ''' False by default, keeping the first additional key out of the output until set.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

    ''' <summary>
    ''' Same gate for the second additional key; it is independent of the first, so the second can
    ''' be written while the first is omitted.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' Total amount as text, written unchanged; LRAgenciasViajesType has its own separate
    ''' ImporteTotal.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Another amount stored as text with no numeric handling.
    ''' </summary>
    Private baseImponibleACosteField As String

    Private descripcionOperacionField As String

    Private refExternaField As String

    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

    ''' <summary>
    ''' Gate for the simplified-invoice element written under the dotted name declared on its
    ''' property.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    ''' <summary>
    ''' Gate for RegPrevioGGEEoREDEMEoCompetencia; defaults to False.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    Private macrodatoField As MacrodatoType

    ''' <summary>
    ''' Gate for Macrodato; defaults to False.
    ''' </summary>
    Private macrodatoFieldSpecified As Boolean

    ''' <summary>
    ''' First element of every invoice body, since base-class members precede subclass ones and this
    ''' is the first member declared.
    ''' </summary>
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
    ''' Read by the serializer to include or omit TipoRectificativa; XmlIgnore keeps the flag out of
    ''' the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TipoRectificativaSpecified() As Boolean
        Get
            Return Me.tipoRectificativaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tipoRectificativaFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada child per entry; Nothing
    ''' entries are skipped and a Nothing array omits the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>  _
    Public Property FacturasAgrupadas() As IDFacturaARType()
        Get
            Return Me.facturasAgrupadasField
        End Get
        Set(ByVal value As IDFacturaARType())
            Me.facturasAgrupadasField = value
        End Set
    End Property

    ''' <summary>
    ''' Same layout as FacturasAgrupadas, but each entry is written as IDFacturaRectificada inside a
    ''' FacturasRectificadas wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>  _
    Public Property FacturasRectificadas() As IDFacturaARType()
        Get
            Return Me.facturasRectificadasField
        End Get
        Set(ByVal value As IDFacturaARType())
            Me.facturasRectificadasField = value
        End Set
    End Property

    ''' <summary>
    ''' Correction breakdown; written whenever it is set, with no Specified flag gating it.
    ''' </summary>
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

    ''' <summary>
    ''' Gate for ClaveRegimenEspecialOTrascendenciaAdicional1; set it True alongside the value or
    ''' the value is not sent.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    ''' <summary>
    ''' Gate for ClaveRegimenEspecialOTrascendenciaAdicional2; works independently of the first
    ''' additional flag.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Maps to a dotted element name that a VB identifier cannot contain; the string here, not the
    ''' property name, decides what is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
    Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
        Get
            Return Me.facturaSimplificadaArticulos72_73Field
        End Get
        Set(ByVal value As SimplificadaCualificadaType)
            Me.facturaSimplificadaArticulos72_73Field = value
        End Set
    End Property

    ''' <summary>
    ''' Gate for the simplified-invoice element; defaults to False.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Gate for RegPrevioGGEEoREDEMEoCompetencia; on reading, True means the element was present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Gate for Macrodato; on reading, True means the element was present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
''' Received-invoice body; its four elements follow all of FacturaType's in the output, and none of
''' them has a Specified flag.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class FacturaRecibidaType
    Inherits FacturaType

    ''' <summary>
    ''' Breakdown for received invoices, a single typed member instead of the Object-based choice
    ''' used by FacturaExpedidaType.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Accounting registration date kept as text; no date format is enforced here.
    ''' </summary>
    Private fechaRegContableField As String

    ''' <summary>
    ''' Deductible amount as text, written exactly as assigned.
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
''' Query request adding only FiltroConsulta, which is written after whatever ConsultaInformacion
''' contributes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaAgenciasViajesType
    Inherits ConsultaInformacion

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
''' Same request shape as the other query classes; only the filter type, LRFiltroCobrosMetalicoType,
''' differs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaCobrosMetalicoType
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
''' Query request whose filter is LRFiltroDetOperIntracomunitariasType; nothing else is added to the
''' ConsultaInformacion content.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaDetOperIntracomunitariasType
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
''' Query request filtered by LRFiltroBienInversionType, in the same shape as its sibling query
''' classes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaBienesInversionType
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
''' Query request for issued invoices; its filter type LRFiltroEmitidasType is the only difference
''' from the received-invoice query.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaEmitidasType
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
''' Query request for received invoices using LRFiltroRecibidasType as the filter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRConsultaRecibidasType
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
''' Per-record response entry with no base class: the period, counterpart and operation key that
''' identify the record are written first, then EstadoRegistro, the error code and description, and
''' CSV, in that order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaOperacionesSegurosBajaType

    ''' <summary>
    ''' Nested anonymous type holding the year and period of the record.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

    Private contraparteField As PersonaFisicaJuridicaType

    Private claveOperacionField As ClaveOperacionType

    ''' <summary>
    ''' Registration state of the record; the error members that follow sit beside it in this entry.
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
    ''' Declared as xsd:integer in the XML while stored as String, so the code is carried as text;
    ''' the caller must keep it in whole-number form for the output to match the declared type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    ''' <summary>
    ''' Error text as returned, with no parsing.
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
    ''' Plain text element, stored as returned; nothing here validates or interprets it.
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

''' <summary>
''' Anonymous XML type: it is used only inside the PeriodoLiquidacion element of the response entry
''' and has no named schema type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

    ''' <summary>
    ''' Year kept as text, so "2024" and "02024" are distinct values here; nothing normalizes it.
    ''' </summary>
    Private ejercicioField As String

    ''' <summary>
    ''' Period value of type TipoPeriodoType, written after Ejercicio because of declaration order.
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
