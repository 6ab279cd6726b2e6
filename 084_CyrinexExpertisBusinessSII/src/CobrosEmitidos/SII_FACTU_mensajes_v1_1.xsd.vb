' Defines the object model that XmlSerializer turns into, and reads back from, invoice records and
' ledger query filters. FacturaType holds the invoice fields common to its two subclasses,
' FacturaRecibidaType and FacturaExpedidaType. RegistroSii holds a settlement period that each
' filter class inherits, and small nested classes stand in for anonymous schema types. There is no
' logic: each property only stores and returns a private field, so all behaviour comes from the
' serialization attributes. A caller builds the object graph, sets each Specified flag next to the
' value it guards, and hands the root object to XmlSerializer.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace CobrosEmitidos

    ''' <summary>
    ''' The XmlInclude entries register FacturaRecibidaType and FacturaExpedidaType with the
    ''' serializer. A property or array typed as FacturaType can then hold either subclass, and it
    ''' is written with an xsi:type attribute that names the runtime type. If an include is missing,
    ''' serializing that subclass through a base-typed reference fails. Serializable opens the
    ''' private fields to runtime serialization, and DebuggerStepThrough makes the debugger step
    ''' over these trivial accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))>  _
    Public Class FacturaType

        ''' <summary>
        ''' Unlike the fields further down, this one has no Specified companion, so the serializer
        ''' never leaves out its element because of a flag.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Gates tipoRectificativaField. XmlSerializer writes the TipoRectificativa element only
        ''' while this flag is True, and it sets the flag to True when it reads a document that
        ''' contains the element. Assigning TipoRectificativa while the flag stays False silently
        ''' drops the value from the output.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Both identifier arrays are written as a wrapper element with one child per entry. A
        ''' Nothing array leaves the wrapper out completely, while an empty array produces an empty
        ''' wrapper element.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        Private facturasRectificadasField() As IDFacturaARType

        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' Dates and amounts in these classes are plain strings, and the serializer copies their
        ''' text unchanged. Nothing here parses, checks or converts them by culture, so the caller
        ''' must supply text already in the form the receiving schema expects.
        ''' </summary>
        Private fechaOperacionField As String

        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Each additional key has its own Specified flag, so either one can be sent without the
        ''' other. For example, if only the Adicional2 value and its flag are set, the output has
        ''' the main key followed by ClaveRegimenEspecialOTrascendenciaAdicional2 alone.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Stored as text, so an amount given as "121.00" is written as exactly those characters. A
        ''' comma decimal separator passed in by the caller would also go through untouched.
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' Uses the same pattern as the other value-plus-flag pairs. The element is skipped unless
        ''' its companion flag is True.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

        ''' <summary>
        ''' The serializer writes the properties in the order they are declared here, and the
        ''' members a subclass adds come after all of these. Reordering the declarations therefore
        ''' changes the element sequence in the XML.
        ''' </summary>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set
                Me.tipoFacturaField = Value
            End Set
        End Property

        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore stops the flag from being written as an element of its own. It is only read by
        ''' the serializer to decide whether TipoRectificativa is emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                Me.tipoRectificativaFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Each entry becomes an IDFacturaAgrupada child. Because IsNullable is False, an entry set
        ''' to Nothing is not emitted as an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = Value
            End Set
        End Property

        ''' <summary>
        ''' Same layout as FacturasAgrupadas, but the children are named IDFacturaRectificada. Both
        ''' arrays share the item type IDFacturaARType, so the same kind of identifier object fills
        ''' either list.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set
                Me.facturasRectificadasField = Value
            End Set
        End Property

        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set
                Me.importeRectificacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' A text date that is passed through as-is, with the same rule as the other string fields:
        ''' the format is whatever the caller supplied.
        ''' </summary>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = Value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = Value
            End Set
        End Property

        ''' <summary>
        ''' Written only when ClaveRegimenEspecialOTrascendenciaAdicional1Specified is True. When
        ''' present, it comes after ClaveRegimenEspecialOTrascendencia because of the declaration
        ''' order.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = Value
            End Set
        End Property

        ''' <summary>
        ''' On reading, this flag becomes True only if the first additional key was present in the
        ''' incoming XML. Check it before trusting the value of the key.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = Value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = Value
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as the first additional key's flag, but independently of it. The two
        ''' flags are never tied together by this code.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = Value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' An empty string and Nothing are not the same here. Nothing omits the element, while an
        ''' empty string writes an empty ImporteTotal element.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = Value
            End Set
        End Property

        ''' <summary>
        ''' Text amount, handled like ImporteTotal. No arithmetic or consistency check against the
        ''' other amounts takes place in this class.
        ''' </summary>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set
                Me.baseImponibleACosteField = Value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set
                Me.descripcionOperacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' Free text copied unchanged into its element. Any length or character limits have to be
        ''' enforced by the caller.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = Value
            End Set
        End Property

        ''' <summary>
        ''' The XML name contains dots, which a VB identifier cannot hold, so this attribute is the
        ''' only link between the property and its element. Renaming the property leaves the XML
        ''' unchanged, but editing this string changes both what is written and what is recognised
        ''' on reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73Field = Value
            End Set
        End Property

        ''' <summary>
        ''' Guards the dotted FacturaSimplificadaArticulos7.2_7.3 element. If this stays False, the
        ''' value is left out regardless of what it holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73FieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' This property has no flag, so whether it appears in the output depends only on the value
        ''' stored in it.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = Value
            End Set
        End Property

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = Value
            End Set
        End Property

        ''' <summary>
        ''' Reading sets this flag when the element is present. Writing emits the element only when
        ''' the flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = Value
            End Set
        End Property

        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = Value
            End Set
        End Property

        ''' <summary>
        ''' Last flag of the base class. MacrodatoType is written only while this is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set
                Me.macrodatoFieldSpecified = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inherits every FacturaType member. When it is serialized, the base elements come first and
    ''' the four properties declared below follow in the order given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class FacturaRecibidaType
        Inherits Cyrinex.Expertis.Business.SII.CobrosEmitidos.FacturaType

        ''' <summary>
        ''' Received invoices carry their own breakdown type, DesgloseFacturaRecibidasType. It is
        ''' unrelated to the TipoDesglose wrapper that issued invoices use.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Contraparte is declared separately in each invoice subclass instead of once in
        ''' FacturaType. Code that holds a FacturaType reference must cast to the subclass to reach
        ''' it.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

        Private cuotaDeducibleField As String

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = Value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = Value
            End Set
        End Property

        ''' <summary>
        ''' Text date, written as supplied. It is separate from the inherited FechaOperacion.
        ''' </summary>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = Value
            End Set
        End Property

        ''' <summary>
        ''' Text amount, written as supplied, after FechaRegContable.
        ''' </summary>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Issued-invoice variant of FacturaType. Its members follow the inherited ones in the XML, and
    ''' its breakdown goes through the TipoDesglose wrapper rather than a direct typed property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits Cyrinex.Expertis.Business.SII.CobrosEmitidos.FacturaType

        ''' <summary>
        ''' Written as a DatosInmueble wrapper with DetalleInmueble children. Nothing omits the
        ''' wrapper, while an empty array writes it empty.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' This field and the one at 365 share the type EmitidaPorTercerosType, but each has its
        ''' own Specified flag. Setting one has no effect on the other.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        ''' <summary>
        ''' Written only when variosDestinatariosFieldSpecified is True.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        ''' <summary>
        ''' Written only when cuponFieldSpecified is True.
        ''' </summary>
        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' The spelling Aritculo is repeated in the XML name given at 480. Both the property name
        ''' and the element string must stay exactly as they are for the element to match on
        ''' reading.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Same type as the received-invoice Contraparte, but declared again here. In this class it
        ''' is written after the optional flagged members.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Holds the wrapper whose single Item decides which of two breakdown elements appears
        ''' inside TipoDesglose.
        ''' </summary>
        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Each array element becomes a DetalleInmueble child, and entries that are Nothing are not
        ''' written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = Value
            End Set
        End Property

        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = Value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = Value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML itself. It only decides whether EmitidaPorTercerosODestinatario is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioFieldSpecified = Value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = Value
            End Set
        End Property

        ''' <summary>
        ''' Independent of the flag above, even though both guard values of the same type.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = Value
            End Set
        End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = Value
            End Set
        End Property

        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' The dotted element name cannot be a VB identifier, so this string alone maps the
        ''' element. Changing it breaks the match with incoming XML that uses the dotted name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = Value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = Value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as a TipoDesglose element that contains exactly one of the two breakdown
        ''' elements chosen by FacturaExpedidaTypeTipoDesglose.Item. If the wrapper is Nothing,
        ''' TipoDesglose is omitted.
        ''' </summary>
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType means this class has no named schema type of its own. It is only the content
    ''' of the TipoDesglose element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Typed as Object so that it can hold either breakdown class. The element name written
        ''' depends on the runtime type, not on a separate selector field.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The serializer chooses the element by the runtime type of Item. A TipoSinDesgloseType
        ''' instance is written as DesgloseFactura, and a TipoConDesgloseType instance as
        ''' DesgloseTipoOperacion. On reading, whichever element is found decides the class that is
        ''' created. Assigning any other type makes serialization fail with
        ''' InvalidOperationException, and Nothing writes no child at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base of the ledger-record classes. The long XmlInclude list lets a RegistroSii-typed
    ''' reference carry any listed subclass, written with an xsi:type that names it. A subclass
    ''' missing from the list cannot be serialized through a base reference.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))> _
    Public Class RegistroSii

        ''' <summary>
        ''' The only state held at this level. Every subclass inherits it, so PeriodoLiquidacion
        ''' comes before each subclass's own elements.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Nothing omits the PeriodoLiquidacion element. Otherwise its two children are written in
        ''' the order declared in RegistroSiiPeriodoLiquidacion.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous content type of the PeriodoLiquidacion element. It has no schema type name of its
    ''' own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Year held as text and written unchanged. Nothing here checks the number of digits.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Has no Specified flag, so no flag ever suppresses Periodo.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = Value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Registered under a different XML namespace than RegistroSii, so the xsi:type written for an
    ''' instance names this type in that namespace. The inherited PeriodoLiquidacion is written
    ''' before the members declared here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits Cyrinex.Expertis.Business.SII.CobrosEmitidos.RegistroSii

        ''' <summary>
        ''' The filter's Contraparte uses ContraparteConsultaType. The Contraparte inside
        ''' ClavePaginacion uses PersonaFisicaJuridicaType instead, so the two values are not
        ''' interchangeable.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' RegistroModificado is written only while this flag is True. On reading, the flag reports
        ''' whether the element was present.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Typed as the nested LRFiltroAgenciasViajesTypeClavePaginacion below. Nothing omits the
        ''' ClavePaginacion element.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = Value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = Value
            End Set
        End Property

        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = Value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous content of ClavePaginacion for this filter. It holds a single Contraparte and
    ''' nothing else.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the travel-agency filter, with an optional ClaveOperacion added between
    ''' Contraparte and FechaPresentacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits Cyrinex.Expertis.Business.SII.CobrosEmitidos.RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Gates ClaveOperacion in the filter only. The ClaveOperacion inside
        ''' LRFiltroOperacionesSegurosTypeClavePaginacion has no such flag.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' OperacionModificada is written only while this flag is True.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = Value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set
                Me.claveOperacionFieldSpecified = Value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = Value
            End Set
        End Property

        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                Me.operacionModificadaField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = Value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' ClavePaginacion content for the insurance filter. It pairs a Contraparte with a
    ''' ClaveOperacion, written in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' No Specified flag here, so whatever value the field holds is not suppressed by a flag,
        ''' unlike the filter-level ClaveOperacion.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = Value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filters by IDFactura rather than by counterpart. Its ClavePaginacion reuses
    ''' IDFacturaComunitariaType instead of a nested anonymous class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits Cyrinex.Expertis.Business.SII.CobrosEmitidos.RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' FacturaModificada is written only while this flag is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Stored with the same shared IDFacturaComunitariaType, so anything that type carries is
        ''' reused unchanged as the ClavePaginacion content.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = Value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = Value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Mirrors LRFiltroAgenciasViajesType member for member, apart from naming its modified-record
    ''' field CobroModificado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoType
        Inherits Cyrinex.Expertis.Business.SII.CobrosEmitidos.RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' CobroModificado is written only while this flag is True, and reading sets the flag when
        ''' the element is found.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = Value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = Value
            End Set
        End Property

        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set
                Me.cobroModificadoField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                Me.cobroModificadoFieldSpecified = Value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous ClavePaginacion content for this filter. Like the travel-agency one, it carries
    ''' only a PersonaFisicaJuridicaType Contraparte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es" & _
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = Value
            End Set
        End Property
    End Class

End Namespace
