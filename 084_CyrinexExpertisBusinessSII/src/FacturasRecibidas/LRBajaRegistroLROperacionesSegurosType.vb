' A reduced counterpart of LROperacionesSegurosType that keeps Contraparte and ClaveOperacion. It
' is serialized in the SuministroLR namespace after RegistroSii's members.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LRBajaRegistroLROperacionesSegurosType
    Inherits RegistroSii

    ''' <summary>
    ''' Same type as LROperacionesSegurosType.Contraparte, so that record's value can be assigned
    ''' here.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Kept alongside Contraparte, whereas ImporteTotal and EntidadSucedida from
    ''' LROperacionesSegurosType have no counterpart here.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType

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
    '''Obtiene o establece el valor ClaveOperacion.
    '''</summary>
    Public Property ClaveOperacion() As ClaveOperacionType
      Get
        Return Me.claveOperacionField
      End Get
      Set(ByVal value As ClaveOperacionType)
        Me.claveOperacionField = value
      End Set
    End Property
  End Class

End Namespace
