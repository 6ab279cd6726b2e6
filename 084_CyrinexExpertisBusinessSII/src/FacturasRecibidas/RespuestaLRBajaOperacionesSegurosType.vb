' Derives from RespuestaComunBajaType and adds a RespuestaLinea array of
' RespuestaOperacionesSegurosBajaType; the base class's XmlInclude entry lets XmlSerializer handle
' it wherever the base type is expected.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaOperacionesSegurosType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' Serialized as repeated RespuestaLinea elements without a wrapper and returned by reference,
    ''' so changing an entry of the returned array changes this object.
    ''' </summary>
    Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaOperacionesSegurosBajaType())
        Me.respuestaLineaField = Value
      End Set
    End Property
  End Class

End Namespace
