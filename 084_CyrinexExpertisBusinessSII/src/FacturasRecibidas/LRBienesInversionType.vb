' Pairs an IDFacturaComunitariaType invoice identifier with a BienDeInversionType detail. It is
' serialized in the SuministroLR namespace after RegistroSii's members. LRBajaBienesInversionType
' keeps the identifier but has a plain string instead of this detail.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LRBienesInversionType
    Inherits RegistroSii

    ''' <summary>
    ''' Shared identifier type with LRBajaBienesInversionType.IDFactura, so one value can be
    ''' assigned to both.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Holds a single BienDeInversionType, not an array, so each record carries one such detail.
    ''' </summary>
    Private bienesInversionField As BienDeInversionType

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
    '''Obtiene o establece el valor BienesInversion.
    '''</summary>
    Public Property BienesInversion() As BienDeInversionType
      Get
        Return Me.bienesInversionField
      End Get
      Set(ByVal value As BienDeInversionType)
        Me.bienesInversionField = value
      End Set
    End Property
  End Class

End Namespace
