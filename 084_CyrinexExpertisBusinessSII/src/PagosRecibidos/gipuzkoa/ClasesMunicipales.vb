' Holds the object model that System.Xml.Serialization.XmlSerializer maps to and from Gipuzkoa SII
' XML, with invoice records under the SuministroInformacion namespace and query filters under the
' ConsultaLR namespace. FacturaType carries the fields shared by received and issued invoices, and
' FacturaRecibidaType and FacturaExpedidaType add their own. RegistroSii carries the settlement
' period that the filter types below inherit. Each property only stores and returns its backing
' field, so nothing is checked, formatted or defaulted here. Callers build the object graph, set
' the matching Specified flag for each optional value, and pass the root to the serializer.
Option Compare Text

Namespace PagosRecibidos.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
Public Class FacturaType

    ''' <summary>
    ''' XmlInclude on FacturaType lets the serializer accept a FacturaExpedidaType or
    ''' FacturaRecibidaType where FacturaType is declared. It writes an xsi:type attribute to tell
    ''' them apart and uses that attribute on read to create the right subclass.
    ''' </summary>
    Private tipoFacturaField As ClaveTipoFacturaType

    ''' <summary>
    ''' The serializer writes TipoRectificativa only while TipoRectificativaSpecified is True.
    ''' Assigning the value alone leaves the element out of the output.
    ''' </summary>
    Private tipoRectificativaField As ClaveTipoRectificativaType

    ''' <summary>
    ''' On deserialization the serializer sets this flag to True when the TipoRectificativa element
    ''' is present. Reading it back therefore shows whether the input carried the element, which the
    ''' value by itself cannot show.
    ''' </summary>
    Private tipoRectificativaFieldSpecified As Boolean

    ''' <summary>
    ''' Serialized as a FacturasAgrupadas wrapper with one IDFacturaAgrupada element per array item.
    ''' A Nothing array writes no wrapper at all, while an empty array writes an empty wrapper.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType

    ''' <summary>
    ''' Uses the same item type as FacturasAgrupadas. Only the wrapper and item element names,
    ''' FacturasRectificadas and IDFacturaRectificada, tell the two lists apart in the XML.
    ''' </summary>
    Private facturasRectificadasField() As IDFacturaARType

    Private importeRectificacionField As DesgloseRectificacionType

    ''' <summary>
    ''' Kept as text, so the date goes into the XML exactly as assigned. The code that fills it must
    ''' supply the format the receiving schema expects.
    ''' </summary>
    Private fechaOperacionField As String

    ''' <summary>
    ''' This principal key has no Specified partner, unlike the two additional keys below, so no
    ''' flag controls whether it is written.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

    ''' <summary>
    ''' First optional extra key. The serializer ignores its value unless
    ''' ClaveRegimenEspecialOTrascendenciaAdicional1Specified is True.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

    ''' <summary>
    ''' Set this to True together with the first additional key. If it is left False, the key is
    ''' dropped from the output even when a value was assigned.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

    ''' <summary>
    ''' Second optional extra key, controlled by its own flag. Setting only the second key, without
    ''' the first, is not prevented here.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

    ''' <summary>
    ''' Independent of the first additional key's flag. Each key is emitted or omitted on its own
    ''' flag.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' Amounts are strings and are written verbatim. For example, 121.00 goes out as 121.00, and a
    ''' culture-formatted 121,00 would go out unchanged too, so formatting and rounding belong to
    ''' the code that fills it.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Follows the same verbatim-text rule as ImporteTotal. No numeric parsing or range check
    ''' happens in this class.
    ''' </summary>
    Private baseImponibleACosteField As String

    Private descripcionOperacionField As String

    Private refExternaField As String

    ''' <summary>
    ''' The XmlElement attribute binds this property to the element name
    ''' FacturaSimplificadaArticulos7.2_7.3, because dots cannot appear in a VB identifier. Renaming
    ''' the property leaves the XML unchanged, but editing the attribute changes the element name.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

    ''' <summary>
    ''' Controls whether FacturaSimplificadaArticulos7.2_7.3 is written. The serializer also sets it
    ''' to True when it reads that element.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    ''' <summary>
    ''' Written only while RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    ''' <summary>
    ''' Deserialization sets this flag to True when the element is present.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    ''' <summary>
    ''' The serializer omits Macrodato unless MacrodatoSpecified is True.
    ''' </summary>
    Private macrodatoField As MacrodatoType

    ''' <summary>
    ''' Set this to True whenever Macrodato carries a value that must be sent.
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TipoRectificativaSpecified() As Boolean
        Get
            Return Me.tipoRectificativaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tipoRectificativaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
    Public Property FacturasAgrupadas() As IDFacturaARType()
        Get
            Return Me.facturasAgrupadasField
        End Get
        Set(ByVal value As IDFacturaARType())
            ' The setter keeps the caller's array reference rather than a copy. Later changes made
            ' through that reference show up the next time this object is serialized.
            Me.facturasAgrupadasField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
    Public Property FacturasRectificadas() As IDFacturaARType()
        Get
            Return Me.facturasRectificadasField
        End Get
        Set(ByVal value As IDFacturaARType())
            ' The setter stores the array reference as given, so the caller and this object share
            ' the same array.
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
    Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
        Get
            Return Me.facturaSimplificadaArticulos72_73Field
        End Get
        Set(ByVal value As SimplificadaCualificadaType)
            Me.facturaSimplificadaArticulos72_73Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class FacturaRecibidaType
    Inherits Cyrinex.Expertis.Business.SII.PagosRecibidos.gipuzkoa.FacturaType

    ''' <summary>
    ''' Adds the fields that only received invoices carry. FacturaType lists this class with
    ''' XmlInclude, which lets it travel through a FacturaType reference tagged with xsi:type.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType

    ''' <summary>
    ''' FacturaType has no Contraparte, so this class and FacturaExpedidaType each declare their
    ''' own. Code holding a FacturaType must cast to the concrete class to reach it.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Accounting registration date, kept as text and written unchanged, like FechaOperacion in the
    ''' base class.
    ''' </summary>
    Private fechaRegContableField As String

    ''' <summary>
    ''' Deductible amount, kept as text and sent verbatim. The serializer never compares it with the
    ''' breakdown totals.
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
    Inherits Cyrinex.Expertis.Business.SII.PagosRecibidos.gipuzkoa.FacturaType

    ''' <summary>
    ''' Serialized as a DatosInmueble wrapper with one DetalleInmueble element per item. A Nothing
    ''' array omits the wrapper, and an empty array writes it with no children.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType

    ''' <summary>
    ''' Amount text is sent verbatim, with no numeric formatting applied here.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String

    ''' <summary>
    ''' Written only while EmitidaPorTercerosODestinatarioSpecified is True.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

    ''' <summary>
    ''' Set to True to emit the preceding value. Deserialization sets it when the element is
    ''' present.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

    ''' <summary>
    ''' Uses the same type as EmitidaPorTercerosODestinatario but is a separate element with its own
    ''' flag, so setting one never affects the other.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

    ''' <summary>
    ''' Controls emission of FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas only.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

    ''' <summary>
    ''' Omitted from the XML unless VariosDestinatariosSpecified is True.
    ''' </summary>
    Private variosDestinatariosField As VariosDestinatariosType

    ''' <summary>
    ''' Deserialization sets this flag to True when the VariosDestinatarios element was read.
    ''' </summary>
    Private variosDestinatariosFieldSpecified As Boolean

    ''' <summary>
    ''' Omitted from the XML unless CuponSpecified is True.
    ''' </summary>
    Private cuponField As CuponType

    ''' <summary>
    ''' Gates Cupon in both directions. It is set to True on read when the element exists, and must
    ''' be set to True before write for the value to be sent.
    ''' </summary>
    Private cuponFieldSpecified As Boolean

    ''' <summary>
    ''' The XmlElement attribute maps this property to FacturaSinIdentifDestinatarioAritculo6.1.d,
    ''' whose dots cannot appear in a VB identifier. The attribute string is the one the serializer
    ''' matches on read.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

    ''' <summary>
    ''' This flag must be True for FacturaSinIdentifDestinatarioAritculo6.1.d to be written.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Holds a wrapper object whose Item chooses between the two breakdown forms. The invoice
    ''' therefore carries exactly one of them, or none when Item is Nothing.
    ''' </summary>
    Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
            Return Me.datosInmuebleField
        End Get
        Set(ByVal value As DatosInmuebleType())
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cuponFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set(ByVal value As CompletaSinDestinatarioType)
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
            ' Returns the wrapper itself, so callers must check both this value and its Item for
            ' Nothing before reading the breakdown.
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' AnonymousType marks this as an inline type with no schema type name of its own. Item is
    ''' typed Object because the XmlElement attributes on its property allow one of two unrelated
    ''' types.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
     System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
    Public Property Item() As Object
        Get
            ' The runtime type of Item picks the element written. A TipoSinDesgloseType goes out
            ' as DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion, while on read
            ' the element name decides which type is created.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            ' Any type not listed in the XmlElement attributes is accepted by this setter but
            ' makes the serializer throw an InvalidOperationException when the object is written.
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
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
Public Class RegistroSii

    ''' <summary>
    ''' RegistroSii's XmlInclude list names the record, deletion and filter types that may be
    ''' serialized through a RegistroSii reference using xsi:type. A new subclass missing from that
    ''' list fails with an unexpected-type error when written through the base.
    ''' </summary>
    Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RegistroSiiPeriodoLiquidacion)
            ' Whichever subclass is serialized, this inherited period is written as part of it.
            Me.periodoLiquidacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class RegistroSiiPeriodoLiquidacion

    ''' <summary>
    ''' The fiscal year is kept as text and written unchanged, so its digit count and format come
    ''' from the caller.
    ''' </summary>
    Private ejercicioField As String

    ''' <summary>
    ''' Together with Ejercicio, this identifies the settlement period. No Specified flag controls
    ''' it.
    ''' </summary>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRFiltroAgenciasViajesType
    Inherits Cyrinex.Expertis.Business.SII.PagosRecibidos.gipuzkoa.RegistroSii

    ''' <summary>
    ''' Query filter for travel-agency records. It sits in the ConsultaLR namespace while inheriting
    ''' PeriodoLiquidacion from the SuministroInformacion-namespace RegistroSii.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    ''' <summary>
    ''' Range of submission dates used to narrow the query.
    ''' </summary>
    Private fechaPresentacionField As RangoFechaPresentacionType

    ''' <summary>
    ''' Narrows the query by modification state, but only while RegistroModificadoSpecified is True.
    ''' Otherwise the element is left out.
    ''' </summary>
    Private registroModificadoField As FacturaModificadaType

    ''' <summary>
    ''' Set this to True to send RegistroModificado. A False flag drops the criterion whatever its
    ''' value.
    ''' </summary>
    Private registroModificadoFieldSpecified As Boolean

    ''' <summary>
    ''' Uses its own nested type, identifying a counterpart, to resume a paged query.
    ''' </summary>
    Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegistroModificado() As FacturaModificadaType
        Get
            Return Me.registroModificadoField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.registroModificadoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RegistroModificadoSpecified() As Boolean
        Get
            Return Me.registroModificadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.registroModificadoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
            ' Leave this Nothing for a first query so no pagination element is sent.
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRFiltroAgenciasViajesTypeClavePaginacion

    ''' <summary>
    ''' Inside the pagination key the counterpart is a PersonaFisicaJuridicaType, whereas the
    ''' filter's own Contraparte uses ContraparteConsultaType.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosMetalicoType
    Inherits Cyrinex.Expertis.Business.SII.PagosRecibidos.gipuzkoa.RegistroSii

    ''' <summary>
    ''' Query filter for cash-collection records. It mirrors the travel-agency filter, with
    ''' CobroModificado in place of RegistroModificado.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    Private fechaPresentacionField As RangoFechaPresentacionType

    ''' <summary>
    ''' Sent only while CobroModificadoSpecified is True.
    ''' </summary>
    Private cobroModificadoField As FacturaModificadaType

    ''' <summary>
    ''' Set this to True to include CobroModificado in the request.
    ''' </summary>
    Private cobroModificadoFieldSpecified As Boolean

    ''' <summary>
    ''' Continuation key for paged results. It is a separate nested type even though its shape
    ''' matches the travel-agency key.
    ''' </summary>
    Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CobroModificado() As FacturaModificadaType
        Get
            Return Me.cobroModificadoField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.cobroModificadoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CobroModificadoSpecified() As Boolean
        Get
            Return Me.cobroModificadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cobroModificadoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

    ''' <summary>
    ''' Counterpart identifying where the next page starts.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRFiltroOperacionesSegurosType
    Inherits Cyrinex.Expertis.Business.SII.PagosRecibidos.gipuzkoa.RegistroSii

    ''' <summary>
    ''' Query filter for insurance operations. It adds an optional operation key to the counterpart
    ''' and date criteria.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    ''' <summary>
    ''' Sent only while ClaveOperacionSpecified is True.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType

    ''' <summary>
    ''' Set this to True to filter by ClaveOperacion. On read it becomes True when the element is
    ''' present.
    ''' </summary>
    Private claveOperacionFieldSpecified As Boolean

    Private fechaPresentacionField As RangoFechaPresentacionType

    ''' <summary>
    ''' Sent only while OperacionModificadaSpecified is True.
    ''' </summary>
    Private operacionModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Gates OperacionModificada the same way ClaveOperacionSpecified gates ClaveOperacion.
    ''' </summary>
    Private operacionModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' Continuation key that pairs a counterpart with an operation key.
    ''' </summary>
    Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClaveOperacionSpecified() As Boolean
        Get
            Return Me.claveOperacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.claveOperacionFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property OperacionModificada() As FacturaModificadaType
        Get
            Return Me.operacionModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.operacionModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property OperacionModificadaSpecified() As Boolean
        Get
            Return Me.operacionModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.operacionModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' In the pagination key the operation key has no Specified flag, unlike in the filter, so no
    ''' flag controls whether it is written.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType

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
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRFiltroDetOperIntracomunitariasType
    Inherits Cyrinex.Expertis.Business.SII.PagosRecibidos.gipuzkoa.RegistroSii

    ''' <summary>
    ''' Query filter for intra-community operation details. It selects by invoice identifier rather
    ''' than by counterpart.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    ''' <summary>
    ''' Sent only while FacturaModificadaSpecified is True.
    ''' </summary>
    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Set this to True to include FacturaModificada in the query.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' The continuation key is a named invoice-identifier type rather than a nested anonymous class
    ''' like the other filters use.
    ''' </summary>
    Private clavePaginacionField As IDFacturaComunitariaType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As IDFacturaComunitariaType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Public Class LRFiltroBienInversionType
    Inherits Cyrinex.Expertis.Business.SII.PagosRecibidos.gipuzkoa.RegistroSii

    ''' <summary>
    ''' Query filter for capital-goods records. It selects by invoice identifier, with an optional
    ''' goods identifier.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    ''' <summary>
    ''' Sent only while FacturaModificadaSpecified is True.
    ''' </summary>
    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Set this to True to include FacturaModificada in the query.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' Goods identifier as free text, written unchanged. A Nothing value leaves the element out.
    ''' </summary>
    Private identificacionBienField As String

    ''' <summary>
    ''' Continuation key of type ClavePaginacionBienType for paged capital-goods results.
    ''' </summary>
    Private clavePaginacionField As ClavePaginacionBienType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As ClavePaginacionBienType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As ClavePaginacionBienType)
            ' Stores the key object passed in. Changes made through that reference after
            ' assignment are reflected when the filter is serialized.
            Me.clavePaginacionField = value
        End Set
    End Property
End Class
End Namespace
