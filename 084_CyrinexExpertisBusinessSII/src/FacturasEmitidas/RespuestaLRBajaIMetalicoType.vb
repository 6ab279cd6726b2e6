' Cancellation response whose lines are RespuestaMetalicoBajaType items, placed after the members
' inherited from RespuestaComunBajaType.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaLRBajaIMetalicoType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' May remain Nothing if no RespuestaLinea element is present; callers must check before
        ''' looping.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoBajaType

        ''' <summary>
        ''' XmlElement flattens the array into repeated RespuestaLinea siblings, with no wrapping
        ''' list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
End Namespace
