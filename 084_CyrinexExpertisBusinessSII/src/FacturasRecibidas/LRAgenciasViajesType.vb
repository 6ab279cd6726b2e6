' A record carrying a counterparty, a total amount and an EntidadSucedida, serialized in the
' SuministroLR schema namespace after the members inherited from RegistroSii. LRCobrosMetalicoType
' has the same three members with the same types. LRBajaAgenciasViajesType keeps only Contraparte.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LRAgenciasViajesType
    Inherits RegistroSii

    ''' <summary>
    ''' Same type as LRBajaAgenciasViajesType.Contraparte, so a value can be assigned across between
    ''' the two records.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' The amount is kept as text and written unchanged, so the caller decides its number format.
    ''' Nothing omits the element.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' Uses a different identity type from Contraparte, so the two members cannot be assigned to
    ''' each other.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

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
    '''Obtiene o establece el valor ImporteTotal.
    '''</summary>
    Public Property ImporteTotal() As String
      Get
        Return Me.importeTotalField
      End Get
      Set(ByVal value As String)
        Me.importeTotalField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor EntidadSucedida.
    '''</summary>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
      Get
        Return Me.entidadSucedidaField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
        Me.entidadSucedidaField = value
      End Set
    End Property

  End Class

End Namespace
