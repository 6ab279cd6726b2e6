' Adds to RespuestaComunBajaType a RespuestaLinea array of RespuestaBienBajaType; it is listed in
' the base class's XmlInclude attributes, so XmlSerializer accepts it in place of the base.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaBienesInversionType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' Items serialize as repeated RespuestaLinea elements straight under the parent, and the
    ''' property returns the stored array itself, so edits to its elements affect this object.
    ''' </summary>
    Private respuestaLineaField() As RespuestaBienBajaType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaBienBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaBienBajaType())
        Me.respuestaLineaField = Value
      End Set
    End Property
  End Class
End Namespace
