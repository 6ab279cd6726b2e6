' Models the records submitted to the register books as plain property bags for XmlSerializer.
' Every LR class extends RegistroSii. Several pair an IDFactura with a payload object, while the
' Baja classes carry only identifying fields such as IDFactura, Contraparte, ClaveOperacion or
' RefExterna and no invoice body. FacturaType holds the invoice fields shared by
' FacturaExpedidaType and FacturaRecibidaType, and its XmlInclude entries let those subclasses be
' written where the base type is expected. Elements are written in property declaration order,
' with base members first. Each Specified flag decides whether its optional element appears, and
' amounts and dates travel as text exactly as the caller sets them.
Option Compare Text

Imports Lornezo.Business.SII.OpTrascendenciaTributaria.gipuzkoa

Namespace OpTrascendenciaTributaria.gipuzkoa

    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' The identifier and the payload are separate properties, so IDFactura is written before
        ''' FacturaExpedida. If either is left Nothing, the serializer omits it and nothing in this
        ''' class rejects the record.
        ''' </summary>
        Private mIDFacturaField As IDFacturaExpedidaType

        Private mfacturaExpedidaField As FacturaExpedidaType

        Public Property IDFactura() As IDFacturaExpedidaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' The FacturaExpedida element belongs to this class's SuministroLR namespace, while the
        ''' elements inside it take the SuministroInformacion namespace declared on
        ''' FacturaExpedidaType. One record therefore mixes both namespaces.
        ''' </summary>
        Public Property FacturaExpedida() As FacturaExpedidaType

            Get
                Return Me.mfacturaExpedidaField
            End Get
            Set(ByVal value As FacturaExpedidaType)
                Me.mfacturaExpedidaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Tipo base para informaci¾n LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Typed as IDFacturaExpedidaBCType, a different class from the identifier used by
        ''' LRfacturasEmitidasType. This record carries no invoice body, only this identifier and
        ''' RefExterna.
        ''' </summary>
        Private mIDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Free text kept as given. Nothing here limits its length or content.
        ''' </summary>
        Private mrefExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String

            Get
                Return Me.mrefExternaField
            End Get
            Set(ByVal value As String)
                Me.mrefExternaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Tipo base de factura expedida o recibida
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class FacturaType

        ''' <summary>
        ''' TipoFactura has no Specified companion, so whether it appears depends only on its own
        ''' value, unlike TipoRectificativa just below.
        ''' </summary>
        Private mtipoFacturaField As ClaveTipoFacturaType

        Private mtipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Companion to mtipoRectificativaField. XmlSerializer writes TipoRectificativa only while
        ''' this flag is True, and sets it to True when the element is read. It starts False, so
        ''' assigning TipoRectificativa alone still leaves the element out.
        ''' </summary>
        Private mtipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Arrays are stored by reference, so later edits to the caller's array show up in the
        ''' output. A Nothing array omits the wrapper element, while an empty array writes the
        ''' wrapper with no items.
        ''' </summary>
        Private mfacturasAgrupadasField() As IDFacturaARType

        Private mfacturasRectificadasField() As IDFacturaARType

        Private mimporteRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' The operation date is kept as text. No format is enforced or converted here, so the
        ''' caller's string is exactly what appears in the XML.
        ''' </summary>
        Private mfechaOperacionField As String

        ''' <summary>
        ''' The main key has no Specified flag, while both additional keys below have one. Each
        ''' additional key can therefore be present or absent independently of the others.
        ''' </summary>
        Private mclaveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private mclaveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Must be set True together with the first additional key, or that key is silently dropped
        ''' from the output.
        ''' </summary>
        Private mclaveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private mclaveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Same rule for the second additional key. It is independent of the first flag, so the
        ''' second key can be written even when the first is not.
        ''' </summary>
        Private mclaveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private mnumRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amounts are strings, so the decimal separator and number of decimals are whatever the
        ''' caller supplies. Nothing in this class formats, rounds or checks them.
        ''' </summary>
        Private mimporteTotalField As String

        Private mbaseImponibleACosteField As String

        Private mdescripcionOperacionField As String

        Private mrefExternaField As String

        ''' <summary>
        ''' The property maps to an element whose name is not a valid identifier; see the XmlElement
        ''' attribute on FacturaSimplificadaArticulos72_73.
        ''' </summary>
        Private mfacturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private mfacturaSimplificadaArticulos72_73FieldSpecified As Boolean

        ''' <summary>
        ''' Reference-typed with no flag: it is written only when an object is assigned and omitted
        ''' while Nothing.
        ''' </summary>
        Private mentidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private mregPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private mregPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Together with its flag, this is the last element FacturaType contributes, so subclass
        ''' elements follow it directly.
        ''' </summary>
        Private mmacrodatoField As MacrodatoType

        Private mmacrodatoFieldSpecified As Boolean

        Public Property TipoFactura() As ClaveTipoFacturaType

            Get
                Return Me.mtipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.mtipoFacturaField = value
            End Set
        End Property

        Public Property TipoRectificativa() As ClaveTipoRectificativaType

            Get
                Return Me.mtipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.mtipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. Its name, the property name plus
        ''' Specified, is what ties it to TipoRectificativa for the serializer, so renaming either
        ''' property breaks that link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean

            Get
                Return Me.mtipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mtipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as a FacturasAgrupadas wrapper holding one IDFacturaAgrupada element per
        ''' entry. IsNullable False means Nothing entries are skipped rather than written as nil
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()

            Get
                Return Me.mfacturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.mfacturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same item type as FacturasAgrupadas, so only the wrapper and item element
        ''' names, IDFacturaRectificada here, tell the two lists apart in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()

            Get
                Return Me.mfacturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.mfacturasRectificadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Carries no flag and is written whenever it is not Nothing. Nothing here ties its
        ''' presence to TipoRectificativa or to FacturasRectificadas.
        ''' </summary>
        Public Property ImporteRectificacion() As DesgloseRectificacionType

            Get
                Return Me.mimporteRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.mimporteRectificacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Read and written unchanged. An empty string still produces an empty element, because
        ''' only Nothing omits it.
        ''' </summary>
        Public Property FechaOperacion() As String

            Get
                Return Me.mfechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.mfechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Always subject to its own value only, with no flag to suppress it.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.mclaveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.mclaveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        ''' <summary>
        ''' Set this True whenever ClaveRegimenEspecialOTrascendenciaAdicional1 should be sent.
        ''' Deserialization sets it from the element's presence, so it also tells a reader whether
        ''' the value was actually supplied.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mclaveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.mclaveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        ''' <summary>
        ''' The flag for the second additional key. Like the first, it is hidden from the XML by
        ''' XmlIgnore and matched to its value by name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean

            Get
                Return Me.mclaveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mclaveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Plain text, written whenever it is not Nothing.
        ''' </summary>
        Public Property NumRegistroAcuerdoFacturacion() As String

            Get
                Return Me.mnumRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.mnumRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String

            Get
                Return Me.mimporteTotalField
            End Get
            Set(ByVal value As String)
                Me.mimporteTotalField = value
            End Set
        End Property

        ''' <summary>
        ''' Another amount held as text, subject to the same rule as ImporteTotal: no parsing or
        ''' validation here.
        ''' </summary>
        Public Property BaseImponibleACoste() As String

            Get
                Return Me.mbaseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.mbaseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String

            Get
                Return Me.mdescripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.mdescripcionOperacionField = value
            End Set
        End Property

        Public Property RefExterna() As String

            Get
                Return Me.mrefExternaField
            End Get
            Set(ByVal value As String)
                Me.mrefExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot. The attribute maps
        ''' this property to FacturaSimplificadaArticulos7.2_7.3, so renaming the property leaves
        ''' the XML unchanged, but editing the attribute string changes it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType

            Get
                Return Me.mfacturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.mfacturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <summary>
        ''' Controls FacturaSimplificadaArticulos72_73. The name link uses the property name, not
        ''' the XML element name set by the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean

            Get
                Return Me.mfacturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mfacturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType

            Get
                Return Me.mentidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.mentidadSucedidaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType

            Get
                Return Me.mregPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.mregPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean

            Get
                Return Me.mregPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mregPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when MacrodatoSpecified is True. Because it is the last base member,
        ''' subclass elements begin right after it.
        ''' </summary>
        Public Property Macrodato() As MacrodatoType

            Get
                Return Me.mmacrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.mmacrodatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean

            Get
                Return Me.mmacrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mmacrodatoFieldSpecified = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Factura expedida por la que se efectúan las operaciones
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class FacturaExpedidaType
        Inherits FacturaType

        ''' <summary>
        ''' Elements declared here are written after every FacturaType element, because
        ''' XmlSerializer emits base members first. Reordering these properties changes the element
        ''' order in the output.
        ''' </summary>
        Private mdatosInmuebleField() As DatosInmuebleType

        Private mimporteTransmisionInmueblesSujetoAIVAField As String

        Private memitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' Companion flag for EmitidaPorTercerosODestinatario. It starts False, so that element
        ''' stays out until a caller sets it.
        ''' </summary>
        Private memitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        ''' <summary>
        ''' Companion flag for FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas. It
        ''' follows the same Specified rule as the other optional value elements.
        ''' </summary>
        Private mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private mvariosDestinatariosField As VariosDestinatariosType

        Private mvariosDestinatariosFieldSpecified As Boolean

        Private mcuponField As CuponType

        Private mcuponFieldSpecified As Boolean

        ''' <summary>
        ''' The XML element name contains dots; see the XmlElement attribute on its property.
        ''' </summary>
        Private mfacturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private mfacturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Declared here rather than in FacturaType, so in issued invoices Contraparte comes after
        ''' FacturaSinIdentifDestinatarioAritculo6.1.d and before TipoDesglose.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Private mtipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Serialized as a DatosInmueble wrapper with one DetalleInmueble element per entry.
        ''' Nothing entries are skipped, and a Nothing array drops the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()

            Get
                Return Me.mdatosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.mdatosInmuebleField = value
            End Set
        End Property

        ''' <summary>
        ''' Amount kept as text. It has no flag, so it is omitted only while Nothing.
        ''' </summary>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String

            Get
                Return Me.mimporteTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.mimporteTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType

            Get
                Return Me.memitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.memitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean

            Get
                Return Me.memitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.memitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType

            Get
                Return Me.mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean

            Get
                Return Me.mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mfacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType

            Get
                Return Me.mvariosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.mvariosDestinatariosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean

            Get
                Return Me.mvariosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mvariosDestinatariosFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when CuponSpecified is True.
        ''' </summary>
        Public Property Cupon() As CuponType

            Get
                Return Me.mcuponField
            End Get
            Set(ByVal value As CuponType)
                Me.mcuponField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean

            Get
                Return Me.mcuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mcuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Maps the property to the element name FacturaSinIdentifDestinatarioAritculo6.1.d. The
        ''' spelling in the attribute string is what goes into the XML and must match the schema
        ''' exactly.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType

            Get
                Return Me.mfacturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.mfacturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean

            Get
                Return Me.mfacturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.mfacturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared last, so the breakdown wrapper is the final element of an issued invoice. Its
        ''' content comes from FacturaExpedidaTypeTipoDesglose.Item.
        ''' </summary>
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose

            Get
                Return Me.mtipoDesgloseField
            End Get
            Set(ByVal value As FacturaExpedidaTypeTipoDesglose)
                Me.mtipoDesgloseField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An┤nimo para insertar documento
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Holds one of two breakdown shapes as an untyped object. The runtime type of the value
        ''' decides what is written.
        ''' </summary>
        Private mItem As Object

        ''' <summary>
        ''' The serializer picks the element name from the runtime type of Item:
        ''' DesgloseTipoOperacion for TipoConDesgloseType, DesgloseFactura for TipoSinDesgloseType.
        ''' Any other object type makes XmlSerializer throw, and Nothing writes neither element. On
        ''' reading, the element name found decides which type is created.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))> _
        Public Property Item() As Object

            Get
                Return Me.mItem
            End Get
            Set(ByVal value As Object)
                Me.mItem = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Registros de información de facturas recibidas
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' The first element after the FacturaType members in a received invoice. Received invoices
        ''' have one typed breakdown here instead of the either-or Item used by issued invoices.
        ''' </summary>
        Private mdesgloseFacturaField As DesgloseFacturaRecibidasType
        ''' <summary>
        ''' Declared separately from FacturaExpedidaType.Contraparte. The two are unrelated
        ''' properties that happen to share a name and type, so code cannot reach them through
        ''' FacturaType.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The accounting registration date is kept as text, with no format check or conversion.
        ''' </summary>
        Private mfechaRegContableField As String

        ''' <summary>
        ''' The deductible amount is kept as text, like the other amounts, and written after
        ''' FechaRegContable.
        ''' </summary>
        Private mcuotaDeducibleField As String

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType

            Get
                Return Me.mdesgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.mdesgloseFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        Public Property FechaRegContable() As String

            Get
                Return Me.mfechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.mfechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String

            Get
                Return Me.mcuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.mcuotaDeducibleField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Detalle de factura recibida
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Pairs IDFacturaRecibidaType with FacturaRecibidaType, mirroring LRfacturasEmitidasType
        ''' for received invoices. IDFactura is written first.
        ''' </summary>
        Private mIDFacturaField As IDFacturaRecibidaType

        Private mfacturaRecibidaField As FacturaRecibidaType

        Public Property IDFactura() As IDFacturaRecibidaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property FacturaRecibida() As FacturaRecibidaType

            Get
                Return Me.mfacturaRecibidaField
            End Get
            Set(ByVal value As FacturaRecibidaType)
                Me.mfacturaRecibidaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Typed as IDFacturaRecibidaNombreBCType, a different class from the IDFacturaRecibidaType
        ''' used when submitting a received invoice. This record has no invoice body.
        ''' </summary>
        Private mIDFacturaField As IDFacturaRecibidaNombreBCType

        Private mrefExternaField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String

            Get
                Return Me.mrefExternaField
            End Get
            Set(ByVal value As String)
                Me.mrefExternaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFacturaComunitariaType is shared with LRBajaBienesInversionType and
        ''' LROperacionIntracomunitariaType, so one identifier class serves all three records.
        ''' </summary>
        Private mIDFacturaField As IDFacturaComunitariaType

        Private mbienesInversionField As BienDeInversionType


        Public Property IDFactura() As IDFacturaComunitariaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds one BienDeInversionType object, not an array, so each record carries a single
        ''' element here.
        ''' </summary>
        Public Property BienesInversion() As BienDeInversionType

            Get
                Return Me.mbienesInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.mbienesInversionField = value
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        Private mIDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free text with no check here. Together with IDFactura it is the only identifying data
        ''' this record sends besides RefExterna.
        ''' </summary>
        Private midentificacionBienField As String

        Private mrefExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String

            Get
                Return Me.midentificacionBienField
            End Get
            Set(ByVal value As String)
                Me.midentificacionBienField = value
            End Set
        End Property

        Public Property RefExterna() As String

            Get
                Return Me.mrefExternaField
            End Get
            Set(ByVal value As String)
                Me.mrefExternaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' This record has no IDFactura. It is keyed only by the data in Contraparte, followed by
        ''' ImporteTotal and EntidadSucedida.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Private mimporteTotalField As String

        Private mentidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String

            Get
                Return Me.mimporteTotalField
            End Get
            Set(ByVal value As String)
                Me.mimporteTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType

            Get
                Return Me.mentidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.mentidadSucedidaField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' The only field in this record, so a Nothing Contraparte leaves nothing beyond what
        ''' RegistroSii contributes.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

    End Class


    ''' <summary>
    ''' Tipo base para informaci¾n LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Same single-field shape as LRBajaAgenciasViajesType. The two differ only in class name.
        ''' </summary>
        Private mcontraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private mcontraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Written between Contraparte and ImporteTotal, following declaration order, and has no
        ''' Specified flag.
        ''' </summary>
        Private mclaveOperacionField As ClaveOperacionType

        Private mimporteTotalField As String

        Private mentidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType

            Get
                Return Me.mclaveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.mclaveOperacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String

            Get
                Return Me.mimporteTotalField
            End Get
            Set(ByVal value As String)
                Me.mimporteTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType

            Get
                Return Me.mentidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.mentidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo base para información LR
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        Private mcontraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Matches the Contraparte and ClaveOperacion pair of LROperacionesSegurosType, without
        ''' ImporteTotal or EntidadSucedida.
        ''' </summary>
        Private mclaveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType

            Get
                Return Me.mclaveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.mclaveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Operaciones intracomunitarias de bienes
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' The order is IDFactura, then Contraparte, then OperacionIntracomunitaria. Each is
        ''' omitted while Nothing, and nothing here requires any of them.
        ''' </summary>
        Private mIDFacturaField As IDFacturaComunitariaType

        Private mcontraparteField As PersonaFisicaJuridicaType

        Private moperacionIntracomunitariaField As OperacionIntracomunitariaType

        Public Property IDFactura() As IDFacturaComunitariaType

            Get
                Return Me.mIDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.mIDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType

            Get
                Return Me.mcontraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.mcontraparteField = value
            End Set
        End Property

        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType

            Get
                Return Me.moperacionIntracomunitariaField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.moperacionIntracomunitariaField = value
            End Set
        End Property
    End Class


End Namespace
