' Identifies a received invoice through IDFacturaRecibidaNombreBCType plus an optional external
' reference. It is serialized in the SuministroLR namespace after the members inherited from
' RegistroSii.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

#Region " Recibidas "

  '''<summary>
  '''Representa el contenido del elemento LRBajaRecibidas.
  '''</summary>
  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
   System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class LRBajaRecibidasType
    Inherits RegistroSii

    ''' <summary>
    ''' This is also the type of LRFiltroRecibidasType.ClavePaginacion, so the same identifier shape
    ''' serves both this record and the received-invoice filter's paging key.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' An optional string: Nothing leaves the element out, and any other value is written verbatim.
    ''' </summary>
    Private refExternaField As String

    '''<summary>
    '''Obtiene o establece el valor IDFactura.
    '''</summary>
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaRecibidaNombreBCType)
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
