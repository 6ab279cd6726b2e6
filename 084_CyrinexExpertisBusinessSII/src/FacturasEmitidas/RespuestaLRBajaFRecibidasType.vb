' Cancellation response for received invoices, listing RespuestaRecibidaBajaType lines after the
' inherited shared members.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase RespuestaLRBajaFRecibidasType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Nothing until assigned or until at least one line is read, so check before iterating.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaBajaType

        ''' <summary>
        ''' Each item is serialized as a separate RespuestaLinea element, with no container element
        ''' around the list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
End Namespace
