' Holds the records returned when issued invoices are queried, plus one query filter, as plain
' classes that XmlSerializer maps to and from XML. RegistroRespuestaConsultaEmitidasType is the
' entry for one invoice, and it nests five objects: an identifier (IDFacturaExpedidaType, which
' holds the issuer NIF), the invoice data (FacturaRespuestaExpedidaType, which holds a breakdown
' choice), an EstadoFacturaType status and a DatosDescuadreContraparteType block of totals. No
' member computes or validates anything. Amounts, timestamps and codes stay as the raw text that
' was read or will be written. Optional elements with a paired ...Specified flag appear in the XML
' only while that flag is True.
Option Compare Text
Option Explicit On
Option Strict On


Namespace InmueblesAdicionales.gipuzkoa

  ''' <summary>
  ''' The XmlType namespace places this class's child elements in the response-query schema
  ''' namespace. XmlSerializer writes the members inherited from FacturaRespuestaType before the
  ''' members declared here, so moving a property changes the element order the schema sequence
  ''' expects.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
  Public Class FacturaRespuestaExpedidaType
    Inherits FacturaRespuestaType

    ''' <summary>
    ''' Backing array for DatosInmueble. If it is left as Nothing, the wrapper element is not
    ''' written at all.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType

    ''' <summary>
    ''' The amount stays as the raw element text and is never parsed or rounded here. Convert it
    ''' before doing any arithmetic, and expect whatever decimal format the XML carried.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String

    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

    ''' <summary>
    ''' XmlSerializer writes EmitidaPorTercerosODestinatario only while this flag is True, and sets
    ''' the flag to True when it reads the element. Assigning the value alone is therefore not
    ''' enough to send it.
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

    Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

    Private cobrosField As FacturaARType

    ''' <summary>
    ''' The array is written as a DatosInmueble wrapper containing one DetalleInmueble element per
    ''' entry. Because IsNullable is False, a Nothing entry is not written as an xsi:nil element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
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

    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
      Get
        Return Me.emitidaPorTercerosODestinatarioField
      End Get
      Set(ByVal value As EmitidaPorTercerosType)
        Me.emitidaPorTercerosODestinatarioField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs the flag with its value
    ''' by the name pattern PropertyName plus "Specified", so renaming only one of the two breaks
    ''' the link without any error.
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
    ''' This property shares its type with EmitidaPorTercerosODestinatario, but each has its own
    ''' flag. Setting one never marks the other as present.
    ''' </summary>
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
      Get
        Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
      End Get
      Set(ByVal value As EmitidaPorTercerosType)
        Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
      Get
        Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
      End Set
    End Property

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
    ''' For example, if Cupon is assigned but CuponSpecified stays False, no Cupon element is sent.
    ''' After reading a response that contains Cupon, CuponSpecified is True.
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
    ''' The XML element name contains dots, which a VB identifier cannot hold, so this attribute
    ''' supplies it. Renaming the property leaves the XML unchanged, but editing the string stops
    ''' the element from matching the schema.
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
    ''' Contraparte, TipoDesglose and Cobros have no Specified companion. Whether each one is
    ''' written depends only on the value it holds.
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
    ''' Because TipoDesglose is a class and has no flag, leaving it as Nothing simply omits the
    ''' TipoDesglose element.
    ''' </summary>
    Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
      Get
        Return Me.tipoDesgloseField
      End Get
      Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
        Me.tipoDesgloseField = value
      End Set
    End Property

    Public Property Cobros() As FacturaARType
      Get
        Return Me.cobrosField
      End Get
      Set(ByVal value As FacturaARType)
        Me.cobrosField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' As an anonymous type, this class's name never appears in the XML. It exists only to hold the
  ''' choice between the two breakdown forms under the TipoDesglose element.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
  Public Class FacturaRespuestaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Holds exactly one breakdown object, and its runtime type decides which element name is used.
    ''' </summary>
    Private itemField As Object

    ''' <summary>
    ''' On writing, XmlSerializer uses DesgloseFactura for a TipoSinDesgloseType and
    ''' DesgloseTipoOperacion for a TipoConDesgloseType. On reading, it creates whichever of the two
    ''' matches the element. Any other type causes serialization to fail, so test with TypeOf before
    ''' casting the value.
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
  ''' Status block of one returned invoice record. EstadoCuadre is the only member with a presence
  ''' flag; the others are left out of the XML when Nothing.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
  Public Class EstadoFacturaType

    Private estadoCuadreField As EstadoCuadreType

    ''' <summary>
    ''' The serializer sets this flag to True when EstadoCuadre is read. If it is False, the
    ''' EstadoCuadre value is only its type's default and does not come from the XML.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean

    ''' <summary>
    ''' Both timestamps are kept as raw text. Ordering or comparing them as moments in time requires
    ''' parsing them first.
    ''' </summary>
    Private timestampEstadoCuadreField As String

    Private timestampUltimaModificacionField As String

    Private estadoRegistroField As EstadoRegistroSIIType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Public Property EstadoCuadre() As EstadoCuadreType
      Get
        Return Me.estadoCuadreField
      End Get
      Set(ByVal value As EstadoCuadreType)
        Me.estadoCuadreField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EstadoCuadreSpecified() As Boolean
      Get
        Return Me.estadoCuadreFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.estadoCuadreFieldSpecified = value
      End Set
    End Property

    Public Property TimestampEstadoCuadre() As String
      Get
        Return Me.timestampEstadoCuadreField
      End Get
      Set(ByVal value As String)
        Me.timestampEstadoCuadreField = value
      End Set
    End Property

    Public Property TimestampUltimaModificacion() As String
      Get
        Return Me.timestampUltimaModificacionField
      End Get
      Set(ByVal value As String)
        Me.timestampUltimaModificacionField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroSIIType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroSIIType)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' DataType declares the element's schema type as xs:integer, but the property keeps the value
    ''' as a String. As text, "100" sorts before "99", so convert the code to a number before
    ''' comparing it numerically.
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

    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Five totals, each carried as raw text exactly as the response supplied it. For example,
  ''' SumBaseImponible "100.00" and SumCuota "21.00" must be converted to numbers before they can be
  ''' added and checked against ImporteTotal.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
  Public Class DatosDescuadreContraparteType

    Private sumBaseImponibleISPField As String

    Private sumBaseImponibleField As String

    Private sumCuotaField As String

    Private sumCuotaRecargoEquivalenciaField As String

    Private importeTotalField As String

    Public Property SumBaseImponibleISP() As String
      Get
        Return Me.sumBaseImponibleISPField
      End Get
      Set(ByVal value As String)
        Me.sumBaseImponibleISPField = value
      End Set
    End Property

    Public Property SumBaseImponible() As String
      Get
        Return Me.sumBaseImponibleField
      End Get
      Set(ByVal value As String)
        Me.sumBaseImponibleField = value
      End Set
    End Property

    Public Property SumCuota() As String
      Get
        Return Me.sumCuotaField
      End Get
      Set(ByVal value As String)
        Me.sumCuotaField = value
      End Set
    End Property

    Public Property SumCuotaRecargoEquivalencia() As String
      Get
        Return Me.sumCuotaRecargoEquivalenciaField
      End Get
      Set(ByVal value As String)
        Me.sumCuotaRecargoEquivalenciaField = value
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
  End Class

  ''' <summary>
  ''' One entry of a query response. Its five members have no presence flags, so any member left as
  ''' Nothing is omitted, and the rest are written in declaration order.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
  Public Class RegistroRespuestaConsultaEmitidasType

    ''' <summary>
    ''' The IDFacturaExpedidaType class declares the supply-information namespace, so the
    ''' identifier's child elements are written in that namespace, while this record's own members
    ''' stay in the response namespace.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType

    ''' <summary>
    ''' Uses the derived FacturaRespuestaExpedidaType, so both its inherited members and its own
    ''' members appear under this element.
    ''' </summary>
    Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoFacturaField As EstadoFacturaType

    Private datosDescuadreContraparteField As DatosDescuadreContraparteType

    Public Property IDFactura() As IDFacturaExpedidaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaExpedidaType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
      Get
        Return Me.datosFacturaEmitidaField
      End Get
      Set(ByVal value As FacturaRespuestaExpedidaType)
        Me.datosFacturaEmitidaField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

    Public Property EstadoFactura() As EstadoFacturaType
      Get
        Return Me.estadoFacturaField
      End Get
      Set(ByVal value As EstadoFacturaType)
        Me.estadoFacturaField = value
      End Set
    End Property

    Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
      Get
        Return Me.datosDescuadreContraparteField
      End Get
      Set(ByVal value As DatosDescuadreContraparteType)
        Me.datosDescuadreContraparteField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Unlike the response classes above, this identifier is bound to the supply-information
  ''' namespace. Changing either namespace string stops the elements from matching the XML.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class IDFacturaExpedidaType

    ''' <summary>
    ''' The issuer is wrapped in an anonymous nested type whose only member is the NIF.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' This is a series-number element separate from NumSerieFacturaEmisor. Nothing here relates
    ''' the two or requires that both be set.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String

    ''' <summary>
    ''' The date is kept as raw text, in whatever format the XML carried.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
      Get
        Return Me.iDEmisorFacturaField
      End Get
      Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
        Me.iDEmisorFacturaField = value
      End Set
    End Property

    Public Property NumSerieFacturaEmisor() As String
      Get
        Return Me.numSerieFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorField = value
      End Set
    End Property

    Public Property NumSerieFacturaEmisorResumenFin() As String
      Get
        Return Me.numSerieFacturaEmisorResumenFinField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorResumenFinField = value
      End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
      Get
        Return Me.fechaExpedicionFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.fechaExpedicionFacturaEmisorField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' An anonymous type, so it is written only as the content of the IDEmisorFactura element, with a
  ''' single NIF child.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class IDFacturaExpedidaTypeIDEmisorFactura

    Private nIFField As String

    Public Property NIF() As String
      Get
        Return Me.nIFField
      End Get
      Set(ByVal value As String)
        Me.nIFField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' A query filter that carries only an invoice identifier. Its type is IDFacturaExpedidaBCType,
  ''' not the IDFacturaExpedidaType declared in this file.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
  Public Class LRFiltroInmueblesAdicionalesType

    Private iDFacturaField As IDFacturaExpedidaBCType

    Public Property IDFactura() As IDFacturaExpedidaBCType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaExpedidaBCType)
        Me.iDFacturaField = value
      End Set
    End Property
  End Class
End Namespace
