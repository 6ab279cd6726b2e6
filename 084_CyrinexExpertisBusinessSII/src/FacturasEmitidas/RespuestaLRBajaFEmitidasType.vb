' Cancellation response for issued invoices, carrying RespuestaExpedidaBajaType lines after the
' members inherited from RespuestaComunBajaType.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaLRBajaFEmitidasType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Stays Nothing until set or until a line is read, so guard against Nothing before
        ''' iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaBajaType

        ''' <summary>
        ''' The array is flattened into sibling RespuestaLinea elements, one per item, with no
        ''' wrapping element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
End Namespace
