' Derived reply list whose lines are RespuestaExpedidaBajaType items, built on the CSV, header and
' state fields it inherits from RespuestaComunBajaType.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaFEmitidasType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' Each array entry becomes its own RespuestaLinea element without a wrapping element; the
    ''' setter stores the array reference the caller passes.
    ''' </summary>
    Private respuestaLineaField() As RespuestaExpedidaBajaType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaExpedidaBajaType())
        Me.respuestaLineaField = Value
      End Set
    End Property
  End Class
End Namespace
