' Defines two records for issued invoices in the SuministroLR namespace, each serialized after the
' members inherited from RegistroSii. LRfacturasEmitidasType pairs an IDFacturaExpedidaType
' identifier with the full FacturaExpedidaType content. LRBajaExpedidasType carries only an
' IDFacturaExpedidaBCType identifier and an optional RefExterna. Because the two identifier types
' differ, one record's IDFactura cannot be assigned to the other's.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

#Region " Facturas Expedidas "

  '''<summary>
  '''Representa el contenido del elemento LRfacturasEmitidas.
  '''</summary>
  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LRfacturasEmitidasType
    Inherits RegistroSii

    ''' <summary>
    ''' The invoice key for a full record. It is a different type from the IDFacturaExpedidaBCType
    ''' used by LRBajaExpedidasType and by LRFiltroEmitidasType.ClavePaginacion.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType

    ''' <summary>
    ''' Carries the complete invoice content. Its own optional elements depend on the Specified
    ''' flags set on the FacturaExpedidaType instance.
    ''' </summary>
    Private facturaExpedidaField As FacturaExpedidaType

    '''<summary>
    '''Obtiene o establece el valor IDFactura.
    '''</summary>
    Public Property IDFactura() As IDFacturaExpedidaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaExpedidaType)
        Me.iDFacturaField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor FacturaExpedida.
    '''</summary>
    Public Property FacturaExpedida() As FacturaExpedidaType
      Get
        Return Me.facturaExpedidaField
      End Get
      Set(ByVal value As FacturaExpedidaType)
        Me.facturaExpedidaField = value
      End Set
    End Property
  End Class

#End Region

#Region " Baja "

  '''<summary>
  '''Representa el contenido del elemento LRBajaExpedidas.
  '''</summary>
  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LRBajaExpedidasType
    Inherits RegistroSii

    ''' <summary>
    ''' Same type as LRFiltroEmitidasType.ClavePaginacion, so a paging key value of the
    ''' issued-invoice filter has the shape this record expects.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    ''' <summary>
    ''' Optional text; Nothing leaves the RefExterna element out, and any other value is written
    ''' unchanged.
    ''' </summary>
    Private refExternaField As String

    '''<summary>
    '''Obtiene o establece el valor IDFactura.
    '''</summary>
    Public Property IDFactura() As IDFacturaExpedidaBCType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaExpedidaBCType)
        Me.iDFacturaField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor RefExterna.
    '''</summary>
    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property
  End Class

#End Region


End Namespace
