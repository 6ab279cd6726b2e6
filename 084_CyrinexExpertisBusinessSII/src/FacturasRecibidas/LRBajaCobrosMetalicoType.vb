' A reduced counterpart of LRCobrosMetalicoType that keeps only Contraparte. It is serialized in
' the SuministroLR namespace after the members inherited from RegistroSii.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LRBajaCobrosMetalicoType
    Inherits RegistroSii

    ''' <summary>
    ''' Same type as LRCobrosMetalicoType.Contraparte, so that record's value can be assigned here
    ''' directly.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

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
  End Class

End Namespace
