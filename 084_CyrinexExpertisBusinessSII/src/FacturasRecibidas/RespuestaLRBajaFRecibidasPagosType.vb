' RespuestaComunBajaType subclass whose RespuestaLinea array holds RespuestaRecibidaPagoType
' results, one per line; the XmlInclude on the base class lets it travel as the base type.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaFRecibidasPagosType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' There is no wrapper element: each item uses the XmlElement name, and an empty or Nothing
    ''' array yields no RespuestaLinea elements.
    ''' </summary>
    Private respuestaLineaField() As RespuestaRecibidaPagoType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaRecibidaPagoType())
        Me.respuestaLineaField = Value
      End Set
    End Property
  End Class
End Namespace
