' Reply list class that extends RespuestaComunBajaType with a RespuestaLinea array of
' RespuestaAgenciasViajesBajaType; the base class's XmlInclude list names it, so it can be handled
' through the base type.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaAgenciasViajesType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' XmlElement makes each item a sibling RespuestaLinea element with no wrapper; the getter
    ''' returns this same array, not a copy.
    ''' </summary>
    Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaAgenciasViajesBajaType())
        Me.respuestaLineaField = Value
      End Set
    End Property
  End Class
End Namespace
