' A reduced counterpart of LROperacionIntracomunitariaType. It keeps the invoice identifier, drops
' Contraparte and the operation detail, and adds an optional RefExterna. It is serialized in the
' SuministroLR namespace after RegistroSii's members.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LRBajaOperacionIntracomunitariaType
    Inherits RegistroSii

    ''' <summary>
    ''' Same IDFacturaComunitariaType as LROperacionIntracomunitariaType.IDFactura, so that
    ''' identifier can be reused here.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Nothing omits the RefExterna element; otherwise the text is written as is.
    ''' </summary>
    Private refExternaField As String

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

End Namespace
