' Cancellation response whose lines are RespuestaComunitariaBajaType items, serialized after the
' inherited shared elements.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaLRBajaOComunitariasType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' May be Nothing when the response holds no line, so test before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaBajaType

        ''' <summary>
        ''' Array items become repeated RespuestaLinea elements directly under the response element,
        ''' with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
End Namespace
