' Wraps a single CabeceraSiiBaja as the Cabecera element of a cancellation submission. That is the
' same header type RespuestaComunBajaType carries, so request and response headers share one
' shape.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase SuministroInformacionBaja generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class SuministroInformacionBaja

        ''' <summary>
        ''' Nothing until assigned; XmlSerializer then omits Cabecera entirely rather than writing
        ''' an empty element.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                Me.cabeceraField = value
            End Set
        End Property
    End Class
End Namespace
