' Subclass of RespuestaComunBajaType that adds a RespuestaLinea array of
' RespuestaMetalicoBajaType; it is one of the types the base class registers through XmlInclude.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaIMetalicoType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' Each element of the array maps to one RespuestaLinea XML element with no enclosing list
    ''' element; when the array is Nothing, none are written.
    ''' </summary>
    Private respuestaLineaField() As RespuestaMetalicoBajaType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaMetalicoBajaType())
        Me.respuestaLineaField = Value
      End Set
    End Property
  End Class
End Namespace
