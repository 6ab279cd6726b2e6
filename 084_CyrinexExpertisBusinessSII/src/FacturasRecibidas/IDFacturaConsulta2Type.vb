' Identifies an invoice inside a query by its number and series and its issue date. Both values
' are plain strings that XmlSerializer writes verbatim in the SuministroInformacion schema
' namespace.
Option Compare Text
Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <SerializableAttribute(), _
   DebuggerStepThroughAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
 XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
  Public Class IDFacturaConsulta2Type

    ''' <summary>
    ''' Used through LRFiltroEmitidasType.IDFactura as that filter's invoice criterion. Nothing
    ''' leaves the element out.
    ''' </summary>
    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' A String rather than a date type, so the serializer applies no date formatting. The caller's
    ''' text is sent exactly as stored.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    '''<summary>
    '''Obtiene o establece el valor NumSerieFacturaEmisor.
    '''</summary>
    Public Property NumSerieFacturaEmisor() As String
      Get
        Return Me.numSerieFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorField = value
      End Set
    End Property

    '''<summary>
    '''Obtiene o establece el valor FechaExpedicionFacturaEmisor.
    '''</summary>
    Public Property FechaExpedicionFacturaEmisor() As String
      Get
        Return Me.fechaExpedicionFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.fechaExpedicionFacturaEmisorField = value
      End Set
    End Property
  End Class


End Namespace
