' Cancellation response whose lines are RespuestaBienBajaType items; it inherits the shared
' response members, which serialize before the lines.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaLRBajaBienesInversionType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' May be Nothing when no line was received, so check it before looping.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienBajaType

        ''' <summary>
        ''' Each array item is written as its own RespuestaLinea element, with no enclosing list
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
End Namespace
