' Extends the common reply with a RespuestaLinea array of RespuestaRecibidaBajaType; because the
' base class names it in XmlInclude, it can be serialized through a RespuestaComunBajaType
' reference.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaFRecibidasType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' Written as repeated RespuestaLinea elements; the getter hands back the stored array, so
    ''' callers share it rather than receive a copy.
    ''' </summary>
    Private respuestaLineaField() As RespuestaRecibidaBajaType

    ''' <remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaRecibidaBajaType())
        Me.respuestaLineaField = Value
      End Set
    End Property
  End Class
End Namespace
