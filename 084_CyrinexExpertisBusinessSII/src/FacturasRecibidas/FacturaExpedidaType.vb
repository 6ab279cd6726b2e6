' Describes an issued invoice for XmlSerializer in the SuministroInformacion schema namespace. Its
' own elements are written after those inherited from FacturaType, which the serializer handles
' first. Each property is a getter/setter pair over a private field. Five optional elements are
' paired with an XmlIgnore'd Specified flag that decides whether the element is written at all.
' The breakdown is delegated to FacturaExpedidaTypeTipoDesglose, whose single Item chooses between
' two element names by the runtime type assigned to it.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  '''<summary>
  '''Representa el contenido del elemento FacturaExpedida.
  '''</summary>
  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class FacturaExpedidaType
    Inherits FacturaType

    ''' <summary>
    ''' Written as a DatosInmueble wrapper holding one DetalleInmueble element per entry. Nothing
    ''' omits the wrapper and an empty array writes an empty wrapper. Because IsNullable is False,
    ''' entries that are Nothing are skipped rather than written as nil. Elements follow the order
    ''' in which the properties are declared, so reordering them changes the XML.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType

    ''' <summary>
    ''' Written verbatim as element text, so the decimal separator and number of decimals are
    ''' whatever the caller stored. Nothing leaves the element out.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String

    ''' <summary>
    ''' Reaches the XML only when EmitidaPorTercerosODestinatarioSpecified is True. Setting this
    ''' property does not set the flag, so a value assigned without the flag is dropped on
    ''' serialization.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

    ''' <summary>
    ''' Backing flag for EmitidaPorTercerosODestinatarioSpecified. After deserialization it is True
    ''' exactly when the element was present in the input.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

    ''' <summary>
    ''' Uses the same element type as EmitidaPorTercerosODestinatario and follows the same Specified
    ''' rule, through the flag in the next field.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

    ''' <summary>
    ''' Written only when VariosDestinatariosSpecified is True; assigning a value alone is not
    ''' enough.
    ''' </summary>
    Private variosDestinatariosField As VariosDestinatariosType

    Private variosDestinatariosFieldSpecified As Boolean

    ''' <summary>
    ''' Written only when CuponSpecified is True; assigning a value alone is not enough.
    ''' </summary>
    Private cuponField As CuponType

    Private cuponFieldSpecified As Boolean

    ''' <summary>
    ''' Serialized under the element name FacturaSinIdentifDestinatarioAritculo6.1.d given on the
    ''' property, not under the property name, so renaming the property leaves the XML unchanged. It
    ''' is emitted only when its Specified flag is True.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Holds the breakdown wrapper. The choice between the two breakdown forms is made inside
    ''' FacturaExpedidaTypeTipoDesglose.Item.
    ''' </summary>
    Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

    '''<summary>
    '''Obtiene o establece el valor DatosInmueble.
    '''</summary>
    <XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
    Public Property DatosInmueble() As DatosInmuebleType()
      Get
        Return Me.datosInmuebleField
      End Get
      Set(ByVal value As DatosInmuebleType())
        Me.datosInmuebleField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor ImporteTransmisionInmueblesSujetoAIVA.
    '''</summary>
    Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
      Get
        Return Me.importeTransmisionInmueblesSujetoAIVAField
      End Get
      Set(ByVal value As String)
        Me.importeTransmisionInmueblesSujetoAIVAField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor EmitidaPorTercerosODestinatario.
    '''</summary>
    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
      Get
        Return Me.emitidaPorTercerosODestinatarioField
      End Get
      Set(ByVal value As EmitidaPorTercerosType)
        Me.emitidaPorTercerosODestinatarioField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs it with
    ''' EmitidaPorTercerosODestinatario by the Specified name suffix, so renaming either property
    ''' silently breaks the pairing.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
      Get
        Return Me.emitidaPorTercerosODestinatarioFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.emitidaPorTercerosODestinatarioFieldSpecified = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas.
    '''</summary>
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
      Get
        Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
      End Get
      Set(ByVal value As EmitidaPorTercerosType)
        Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
      End Set
    End Property

    ''' <summary>
    ''' Paired by name with FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas, as
    ''' described above.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
      Get
        Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor VariosDestinatarios.
    '''</summary>
    Public Property VariosDestinatarios() As VariosDestinatariosType
      Get
        Return Me.variosDestinatariosField
      End Get
      Set(ByVal value As VariosDestinatariosType)
        Me.variosDestinatariosField = value
      End Set
    End Property

    ''' <summary>
    ''' Paired by name with VariosDestinatarios; False omits that element.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property VariosDestinatariosSpecified() As Boolean
      Get
        Return Me.variosDestinatariosFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.variosDestinatariosFieldSpecified = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor Cupon.
    '''</summary>
    Public Property Cupon() As CuponType
      Get
        Return Me.cuponField
      End Get
      Set(ByVal value As CuponType)
        Me.cuponField = value
      End Set
    End Property

    ''' <summary>
    ''' Paired by name with Cupon; False omits that element.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property CuponSpecified() As Boolean
      Get
        Return Me.cuponFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.cuponFieldSpecified = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor FacturaSinIdentifDestinatarioAritculo61d.
    '''</summary>
    <XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
      Get
        Return Me.facturaSinIdentifDestinatarioAritculo61dField
      End Get
      Set(ByVal value As CompletaSinDestinatarioType)
        Me.facturaSinIdentifDestinatarioAritculo61dField = value
      End Set
    End Property

    ''' <summary>
    ''' Paired by property name, not by the dotted element name, with
    ''' FacturaSinIdentifDestinatarioAritculo61d.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
      Get
        Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor Contraparte.
    '''</summary>
    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor TipoDesglose.
    '''</summary>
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
  ''' An anonymous wrapper whose content is exactly one element: either DesgloseFactura or
  ''' DesgloseTipoOperacion.
  ''' </summary>
  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class FacturaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Assigning a TipoSinDesgloseType writes DesgloseFactura, and assigning a TipoConDesgloseType
    ''' writes DesgloseTipoOperacion. On reading, the element name decides which of the two types is
    ''' created, so code reading Item tests its runtime type before casting.
    ''' </summary>
    Private itemField As Object

    '''<summary>
    '''Obtiene o establece el valor Item.
    '''</summary>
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

End Namespace
