' Defines the invoice and register classes of the SuministroInformacion schema for XmlSerializer.
' FacturaType holds the elements shared by issued and received invoices, and FacturaRecibidaType
' and FacturaExpedidaType extend it; in each subclass the inherited elements are written before
' the subclass's own. RegistroSii is the shared base of the register and filter classes and adds
' only PeriodoLiquidacion. FacturaExpedidaType holds its breakdown in TipoDesglose, whose Item
' carries one of two breakdown types. Amounts and dates are strings, written exactly as assigned.
Namespace InmueblesAdicionales.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))>  _
Public Class FacturaType

    ''' <summary>
    ''' First element of every invoice. The XmlInclude attributes on FacturaType register its two
    ''' subclasses, so a member declared as FacturaType can hold either one and is written with
    ''' xsi:type. A new subclass needs its own XmlInclude there, or serializing it through the base
    ''' type fails.
    ''' </summary>
    Private tipoFacturaField As ClaveTipoFacturaType

    Private tipoRectificativaField As ClaveTipoRectificativaType

    ''' <summary>
    ''' Controls output of TipoRectificativa: the element is written only while this is True, and
    ''' the serializer sets it to True when the element is read.
    ''' </summary>
    Private tipoRectificativaFieldSpecified As Boolean

    ''' <summary>
    ''' Serialized as a FacturasAgrupadas wrapper holding one IDFacturaAgrupada element per entry. A
    ''' Nothing array omits the wrapper, and IsNullable:=False skips null entries instead of writing
    ''' them as xsi:nil.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType

    ''' <summary>
    ''' Same item type as FacturasAgrupadas. Only the wrapper and item names (FacturasRectificadas,
    ''' IDFacturaRectificada) tell the two lists apart in the XML, so swapping the arrays swaps
    ''' their meaning.
    ''' </summary>
    Private facturasRectificadasField() As IDFacturaARType

    Private importeRectificacionField As DesgloseRectificacionType

    ''' <summary>
    ''' Kept as a string and written verbatim, so the caller must supply the date already in the
    ''' text form the schema expects; nothing here parses or checks it.
    ''' </summary>
    Private fechaOperacionField As String

    ''' <summary>
    ''' The main key has no Specified companion, so no flag controls its output, unlike the two
    ''' additional keys that follow.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

    ''' <summary>
    ''' The two additional keys are gated separately: Adicional2 is emitted without Adicional1 if
    ''' only its own flag is True.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' ImporteTotal and BaseImponibleACoste are strings that go out exactly as assigned, so the
    ''' decimal separator and precision are up to the caller; Nothing leaves the element out.
    ''' </summary>
    Private importeTotalField As String

    Private baseImponibleACosteField As String

    Private descripcionOperacionField As String

    Private refExternaField As String

    ''' <summary>
    ''' The property maps to the element FacturaSimplificadaArticulos7.2_7.3 through its XmlElement
    ''' attribute, because a VB identifier cannot contain dots. Renaming the property leaves the XML
    ''' name unchanged; editing the attribute string changes it.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

    ''' <summary>
    ''' EntidadSucedida has no Specified flag; it is written when set and left out when Nothing.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    Private macrodatoField As MacrodatoType

    ''' <summary>
    ''' Macrodato is the last FacturaType element. A subclass's own elements follow it, because
    ''' XmlSerializer writes inherited members first.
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class FacturaRecibidaType
    Inherits FacturaType

    ''' <summary>
    ''' Received invoices add four elements after all the inherited ones, in this order:
    ''' DesgloseFactura, Contraparte, FechaRegContable, CuotaDeducible.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType

    Private contraparteField As PersonaFisicaJuridicaType

    Private fechaRegContableField As String

    ''' <summary>
    ''' FechaRegContable and CuotaDeducible are strings written as given. The deductible amount is
    ''' not derived from DesgloseFactura here, so keeping the two consistent is up to the caller.
    ''' </summary>
    Private cuotaDeducibleField As String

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
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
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
    Public Property CuotaDeducible() As String
        Get
            Return Me.cuotaDeducibleField
        End Get
        Set(ByVal value As String)
            Me.cuotaDeducibleField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaType
    Inherits FacturaType

    ''' <summary>
    ''' Written as a DatosInmueble wrapper with one DetalleInmueble element per entry. These are the
    ''' first elements after the inherited FacturaType ones.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType

    ''' <summary>
    ''' String amount written verbatim; nothing here relates it to the DatosInmueble entries.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String

    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

    ''' <summary>
    ''' EmitidaPorTercerosODestinatario and the gas-market element share EmitidaPorTercerosType, but
    ''' each has its own flag, so either, both or neither can be output.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

    Private variosDestinatariosField As VariosDestinatariosType

    Private variosDestinatariosFieldSpecified As Boolean

    Private cuponField As CuponType

    Private cuponFieldSpecified As Boolean

    ''' <summary>
    ''' Its XmlElement attribute maps it to FacturaSinIdentifDestinatarioAritculo6.1.d, spelled
    ''' exactly as that string gives it; the XML name comes from the attribute, not from the
    ''' property name.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

    ''' <summary>
    ''' Contraparte is declared in each subclass rather than in FacturaType. In issued invoices it
    ''' is therefore written after the inherited elements and the optional elements above, and
    ''' before TipoDesglose.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Breakdown wrapper, written last. Nothing omits the TipoDesglose element, and an instance
    ''' whose Item is Nothing gives an empty one.
    ''' </summary>
    Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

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
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set(ByVal value As FacturaExpedidaTypeTipoDesglose)
            Me.tipoDesgloseField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Holds one breakdown, and its runtime type picks the element name: a TipoSinDesgloseType is
    ''' written as DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion. Any other
    ''' type makes serialization throw InvalidOperationException. On reading, the element name
    ''' decides which of the two types is created.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
     System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
Public Class RegistroSii

    ''' <summary>
    ''' RegistroSii's only member. Because inherited members are written first, PeriodoLiquidacion
    ''' opens every derived register and filter record. The XmlInclude list on RegistroSii must name
    ''' each derived class that is serialized through a RegistroSii reference, or the serializer
    ''' rejects it as an unexpected type.
    ''' </summary>
    Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RegistroSiiPeriodoLiquidacion)
            Me.periodoLiquidacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class RegistroSiiPeriodoLiquidacion

    ''' <summary>
    ''' Ejercicio is a string written as set, with no range check, ahead of Periodo inside
    ''' PeriodoLiquidacion.
    ''' </summary>
    Private ejercicioField As String

    Private periodoField As TipoPeriodoType

    '''<remarks/>
    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set(ByVal value As String)
            Me.ejercicioField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set(ByVal value As TipoPeriodoType)
            Me.periodoField = value
        End Set
    End Property
End Class

End Namespace
