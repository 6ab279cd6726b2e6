' Pairs an IDFacturaComunitariaType invoice identifier with a counterparty and an
' OperacionIntracomunitariaType detail. It is serialized in the SuministroLR namespace after
' RegistroSii's members. LRBajaOperacionIntracomunitariaType keeps only the identifier and adds
' RefExterna.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii

    ''' <summary>
    ''' Shared with LRBajaOperacionIntracomunitariaType.IDFactura and both capital-goods records, so
    ''' one identifier value fits all of them.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Same PersonaFisicaJuridicaType used as Contraparte in the other supply records of this
    ''' namespace.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' A single detail object rather than an array, so each record carries exactly one operation.
    ''' </summary>
    Private operacionIntracomunitariaField As OperacionIntracomunitariaType

    '''<summary>
    '''Obtiene o establece el valor IDFactura.
    '''</summary>
    Public Property IDFactura() As IDFacturaComunitariaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaComunitariaType)
        Me.iDFacturaField = value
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
    '''Obtiene o establece el valor OperacionIntracomunitaria.
    '''</summary>
    Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
      Get
        Return Me.operacionIntracomunitariaField
      End Get
      Set(ByVal value As OperacionIntracomunitariaType)
        Me.operacionIntracomunitariaField = value
      End Set
    End Property

  End Class

End Namespace
