' Cancellation response for travel agency lines: it inherits the shared response members and adds
' the lines, which are written after the inherited elements.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaLRBajaAgenciasViajesType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Holds Nothing until set. When no RespuestaLinea element arrives, check for Nothing
        ''' before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' XmlElement on an array flattens it: each item becomes a repeated RespuestaLinea element
        ''' with no wrapping element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
End Namespace
