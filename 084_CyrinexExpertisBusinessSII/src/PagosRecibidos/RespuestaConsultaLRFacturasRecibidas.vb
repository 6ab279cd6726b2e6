' Holds the object model that XmlSerializer maps to and from the invoice records of a ledger query
' response. Each class is a plain set of properties over private backing fields, with no logic
' beyond get and set. FacturaRespuestaType carries the members shared by every record, and its
' XmlInclude list lets the serializer create any of four derived record classes when the XML names
' a derived type; two of those classes are declared here. A record's breakdown nests several
' levels down: a choice of two breakdown shapes, then subject and non-subject amounts, then exempt
' and non-exempt parts, ending in per-exemption and per-rate details. Several optional members
' come paired with a Boolean Specified property that decides whether the element is written and
' records whether it was read, and every amount and date is kept as a string, so nothing here
' parses, rounds or validates values.
Option Compare Text

Namespace PagosRecibidos

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType))> _
    Partial Public Class FacturaRespuestaType
        Inherits Object

        ''' <summary>
        ''' This member has no Specified flag, unlike TipoRectificativa below, so no Boolean
        ''' switches it on or off in the output; whether it appears depends only on the value it
        ''' holds.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        ''' <summary>
        ''' Paired with tipoRectificativaFieldSpecified. XmlSerializer writes TipoRectificativa only
        ''' when that flag is True, so assigning a value without also setting the flag leaves the
        ''' element out of the XML.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' XmlSerializer sets this to True when it reads a TipoRectificativa element. If it is
        ''' still False after deserialization, tipoRectificativaField holds its type's default
        ''' rather than a received value, so callers must check this flag before trusting
        ''' TipoRectificativa.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Serialized as a wrapper element that holds one IDFacturaAgrupada child per array entry.
        ''' Nothing leaves the wrapper out, while an empty array writes an empty wrapper. On
        ''' reading, a missing wrapper leaves the field Nothing, so callers must test for Nothing
        ''' before taking Length.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' This uses the same IDFacturaARType as facturasAgrupadasField, but its wrapped items are
        ''' named IDFacturaRectificada. In the XML the two lists differ only by element name, never
        ''' by item type.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' Kept as raw text. The serializer passes the string through unchanged in both directions,
        ''' so any format check or conversion to Date belongs to the caller.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' The main key has no Specified flag, while its two additional keys below each have one.
        ''' Only the additional keys can be dropped from the output by clearing a flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Written only when claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified is True.
        ''' Setting a value without raising the flag leaves the element out.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' After reading, True means the Adicional1 element was present. False means the field
        ''' above holds only its default and did not come from the XML.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        ''' <summary>
        ''' This mirrors Adicional1 and is governed by its own flag below, so either additional key
        ''' can be present without the other.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Set by the serializer when it reads Adicional2. The caller must set it to True before
        ''' serialization for the Adicional2 value to be written.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amount held as text. For example, "1210.00" read from the XML comes back as exactly
        ''' "1210.00", with no rounding, so totalling amounts requires parsing them first.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Also text, like ImporteTotal. Nothing and an empty string differ on output: Nothing
        ''' omits the element, while "" writes an empty element.
        ''' </summary>
        Private baseImponibleACosteField As String

        ''' <summary>
        ''' Plain text with no Specified flag. Setting it to Nothing is how a caller keeps the
        ''' element out of the XML.
        ''' </summary>
        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' The XmlElementAttribute on the property maps it to the element
        ''' FacturaSimplificadaArticulos7.2_7.3, because a VB identifier cannot contain the dots.
        ''' Renaming the property leaves the XML name unchanged, but editing the attribute string
        ''' changes which element is read and written.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        ''' <summary>
        ''' Controls whether FacturaSimplificadaArticulos7.2_7.3 is emitted, following the same rule
        ''' as the other Specified flags: False means omitted on write and absent on read.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Written only when regPrevioGGEEoREDEMEoCompetenciaFieldSpecified is True. The two
        ''' members must be set together.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' The serializer sets this True when it reads the matching element. A freshly constructed
        ''' object starts with False, so the element is left out unless the caller raises the flag.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Optional in the same way as the members above. Its value reaches the XML only when
        ''' macrodatoFieldSpecified is True.
        ''' </summary>
        Private macrodatoField As MacrodatoType

        ''' <summary>
        ''' Checking this flag is the only way to tell a received Macrodato value apart from a
        ''' default, because the property returns a value either way.
        ''' </summary>
        Private macrodatoFieldSpecified As Boolean

        '''<remarks/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value() As IDFacturaARType)
                Me.facturasAgrupadasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value() As IDFacturaARType)
                Me.facturasRectificadasField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        '''<remarks/>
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaARType
        Inherits Object

        ''' <summary>
        ''' Both members of IDFacturaARType are text with no Specified flag. A Nothing value omits
        ''' that child element, and the pair is reused as the item type of both the grouped and the
        ''' rectified invoice lists.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The date stays a string, so comparing two identifiers compares text. For example, two
        ''' dates written in different formats would not compare equal even if they name the same
        ''' day.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Serialized as a wrapper with one DetalleInmueble child per entry. Nothing omits the
        ''' wrapper, and an empty array writes an empty one.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' Amount kept as text, with the same pass-through behaviour as ImporteTotal in the base
        ''' class.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' Written only when emitidaPorTercerosODestinatarioFieldSpecified is True. A value
        ''' assigned without the flag is silently dropped on output.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' True after reading means the element was present. False means the field holds only its
        ''' default.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' This has the same EmitidaPorTercerosType as EmitidaPorTercerosODestinatario, so both
        ''' accept the same values but serialize under different element names, each governed by its
        ''' own flag.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        ''' <summary>
        ''' This flag is independent of emitidaPorTercerosODestinatarioFieldSpecified, so setting
        ''' one never causes the other element to be written.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        ''' <summary>
        ''' Optional member. The paired flag below decides whether it appears in the XML.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType

        ''' <summary>
        ''' Must be True for VariosDestinatarios to be written. The serializer sets it on read when
        ''' the element is present.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean

        ''' <summary>
        ''' Optional member gated by cuponFieldSpecified, following the same write and read rule as
        ''' the other pairs.
        ''' </summary>
        Private cuponField As CuponType

        ''' <summary>
        ''' Controls the output of Cupon. When it is left False, any value in cuponField is ignored
        ''' during serialization.
        ''' </summary>
        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' The attribute on the property maps it to the element
        ''' FacturaSinIdentifDestinatarioAritculo6.1.d. Changing any character of that string,
        ''' including the dots, changes which element is read and written.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        ''' <summary>
        ''' Gates the element above. The property value alone is not enough to emit it.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Holds a wrapper object whose single Item carries the actual breakdown. Leaving it
        ''' Nothing omits the TipoDesglose element entirely.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' This has no Specified flag. When the XML lacks the element, the field stays at whatever
        ''' the new object held, Nothing for a class type.
        ''' </summary>
        Private cobrosField As FacturaARType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value() As DatosInmuebleType)
                Me.datosInmuebleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Typed as Object because it holds one of two classes. The XmlElementAttribute pair on
        ''' Item maps the element name to the class: DesgloseFactura is read into a
        ''' TipoSinDesgloseType, and DesgloseTipoOperacion into a TipoConDesgloseType.
        ''' </summary>
        Private itemField As System.Object

        ''' <summary>
        ''' On writing, the runtime type of Item picks the element name; for example, assigning New
        ''' TipoConDesgloseType() produces a DesgloseTipoOperacion element. Assigning an instance of
        ''' any other class makes serialization fail, and code reading Item must test it with TypeOf
        ''' before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item() As System.Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As System.Object)
                ' The setter accepts any Object without checking. A wrong type surfaces only
                ' later, when the serializer writes the object.
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class TipoSinDesgloseType
        Inherits Object

        ''' <summary>
        ''' Sujeta and NoSujeta are independent properties, so either, both or neither may be set;
        ''' nothing in this class enforces a choice between them.
        ''' </summary>
        Private sujetaField As SujetaType

        ''' <summary>
        ''' NoSujetaType is shared with TipoSinDesglosePrestacionType, so any change to it affects
        ''' both breakdown shapes.
        ''' </summary>
        Private noSujetaField As NoSujetaType

        '''<remarks/>
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaType)
                Me.sujetaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class SujetaType
        Inherits Object

        ''' <summary>
        ''' Serialized as a wrapper with one DetalleExenta child per array entry, so a single
        ''' subject amount can carry several exemption lines. Nothing omits the wrapper.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        ''' <summary>
        ''' The only difference between SujetaType and SujetaPrestacionType is this member's type:
        ''' SujetaTypeNoExenta here, SujetaPrestacionTypeNoExenta there. Exenta is declared
        ''' identically in both.
        ''' </summary>
        Private noExentaField As SujetaTypeNoExenta

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value() As DetalleExentaType)
                Me.exentaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DetalleExentaType
        Inherits Object

        ''' <summary>
        ''' Written only when causaExencionFieldSpecified is True, which lets an exemption line
        ''' carry a BaseImponible without a CausaExencion element.
        ''' </summary>
        Private causaExencionField As CausaExencionType

        ''' <summary>
        ''' After reading, False means no CausaExencion element was present, and CausaExencion then
        ''' returns only its type's default.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean

        ''' <summary>
        ''' The taxable base is kept as text, and no check ties it to the exemption cause or to
        ''' other lines in the Exenta array.
        ''' </summary>
        Private baseImponibleField As String

        '''<remarks/>
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set(ByVal value As CausaExencionType)
                Me.causaExencionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DetalleIVAEmitidaType
        Inherits Object

        ''' <summary>
        ''' The rate and all amounts are strings, so no relation such as cuota equals base times
        ''' rate is computed or checked. For example, base "100.00", rate "21" and cuota "20.00"
        ''' would round-trip without complaint.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        ''' <summary>
        ''' The two recargo equivalencia members set this class apart from
        ''' DetalleIVAEmitidaPrestacionType, which has only the first three members.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String

        ''' <summary>
        ''' Like every member here, this has no Specified flag. Nothing omits the element, and an
        ''' empty string writes an empty element.
        ''' </summary>
        Private cuotaRecargoEquivalenciaField As String

        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class NoSujetaType
        Inherits Object

        ''' <summary>
        ''' Both non-subject amounts are independent text values. Either can be Nothing, which
        ''' leaves only the other element in the output.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String

        ''' <summary>
        ''' Kept as text, like the amount above, and never added to it or checked against it here.
        ''' </summary>
        Private importeTAIReglasLocalizacionField As String

        '''<remarks/>
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set(ByVal value As String)
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set(ByVal value As String)
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class TipoConDesgloseType
        Inherits Object

        ''' <summary>
        ''' PrestacionServicios uses TipoSinDesglosePrestacionType, while Entrega reuses
        ''' TipoSinDesgloseType, the same class that stands alone as the DesgloseFactura choice. The
        ''' two differ only in the Sujeta type they hold.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        ''' <summary>
        ''' Because this member shares TipoSinDesgloseType with the DesgloseFactura choice, any
        ''' change to that class alters both the whole-invoice breakdown and this branch.
        ''' </summary>
        Private entregaField As TipoSinDesgloseType

        '''<remarks/>
        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set(ByVal value As TipoSinDesglosePrestacionType)
                Me.prestacionServiciosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set(ByVal value As TipoSinDesgloseType)
                Me.entregaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class TipoSinDesglosePrestacionType
        Inherits Object

        ''' <summary>
        ''' SujetaPrestacionType is the one difference from TipoSinDesgloseType. Its non-exempt part
        ''' has its own class, SujetaPrestacionTypeNoExenta.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType

        ''' <summary>
        ''' This is the same NoSujetaType used by TipoSinDesgloseType, so non-subject amounts have
        ''' one shape in both branches.
        ''' </summary>
        Private noSujetaField As NoSujetaType

        '''<remarks/>
        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaPrestacionType)
                Me.sujetaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class SujetaPrestacionType
        Inherits Object

        ''' <summary>
        ''' The exemption list is declared exactly as in SujetaType, a DetalleExenta wrapper that is
        ''' omitted when Nothing, so exemption lines are handled identically in both branches.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        ''' <summary>
        ''' Here the non-exempt part is SujetaPrestacionTypeNoExenta rather than SujetaTypeNoExenta.
        ''' Code walking both branches must handle the two classes separately.
        ''' </summary>
        Private noExentaField As SujetaPrestacionTypeNoExenta

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value() As DetalleExentaType)
                Me.exentaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaPrestacionTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DetalleIVAEmitidaPrestacionType
        Inherits Object

        ''' <summary>
        ''' This class holds only rate, base and cuota, without the two recargo equivalencia members
        ''' of DetalleIVAEmitidaType, so values copied between the two classes lose those members.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        ''' <summary>
        ''' Like the other amounts, the cuota is stored as given and is not derived from the rate
        ''' and base.
        ''' </summary>
        Private cuotaRepercutidaField As String

        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' This derived record has no TipoDesglose choice. Its breakdown comes through this single
        ''' member, so code handling both record kinds must read the breakdown from different
        ''' places.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' The accounting date is kept as text and passed through unchanged, like FechaOperacion in
        ''' the base class.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' Pagos here and Cobros on FacturaRespuestaInformadaProveedorType share the FacturaARType
        ''' class, so any change to that class alters both records.
        ''' </summary>
        Private pagosField As FacturaARType

        '''<remarks/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property
    End Class

End Namespace
