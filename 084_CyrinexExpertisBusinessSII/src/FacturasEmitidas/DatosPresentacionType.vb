' Carries two text values read from a response, a presenter NIF and a presentation timestamp;
' RespuestaComunBajaType exposes it through its DatosPresentacion property.
Option Compare Text

Namespace FacturasEmitidas
    '
    'Clase DatosPresentacionType generada automáticamente por xsd, a partir de elemento complexType
    '
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class DatosPresentacionType

        ''' <summary>
        ''' Declared first, so NIFPresentador is written before TimestampPresentacion; reordering
        ''' the properties changes the element order.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' Kept as String, so the timestamp text passes through with no date parsing or time-zone
        ''' conversion; any parsing is left to the caller.
        ''' </summary>
        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class
End Namespace
