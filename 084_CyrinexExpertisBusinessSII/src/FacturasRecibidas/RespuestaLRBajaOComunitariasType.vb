' Reply list type built on RespuestaComunBajaType that adds only a RespuestaLinea array of
' RespuestaComunitariaBajaType; the base class registers it in its XmlInclude list for polymorphic
' serialization.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaOComunitariasType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' The XmlElement attribute flattens the array into sibling RespuestaLinea elements; the
    ''' property shares this array with its callers instead of copying it.
    ''' </summary>
    Private respuestaLineaField() As RespuestaComunitariaBajaType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaComunitariaBajaType())
        Me.respuestaLineaField = Value
      End Set
    End Property
  End Class
End Namespace
