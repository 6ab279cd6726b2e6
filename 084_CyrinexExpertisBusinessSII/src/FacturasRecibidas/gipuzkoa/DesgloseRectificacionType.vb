' Records the rectified amounts of a corrective invoice: the base, the quota and the surcharge
' quota. All three are strings written verbatim to the SuministroInformacion namespace.
Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class DesgloseRectificacionType

    ''' <summary>
    ''' Amounts are strings, so number formatting is up to the caller: a decimal converted to text
    ''' under a comma-decimal culture would be sent as 12,5 rather than 12.5.
    ''' </summary>
    Private baseRectificadaField As String

    Private cuotaRectificadaField As String

    ''' <summary>
    ''' If left Nothing, this element is omitted.
    ''' </summary>
    Private cuotaRecargoRectificadoField As String

    Public Property BaseRectificada() As String
        Get
            Return Me.baseRectificadaField
        End Get
        Set(ByVal value As String)
            Me.baseRectificadaField = value
        End Set
    End Property

    Public Property CuotaRectificada() As String
        Get
            Return Me.cuotaRectificadaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRectificadaField = value
        End Set
    End Property

    Public Property CuotaRecargoRectificado() As String
        Get
            Return Me.cuotaRecargoRectificadoField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoRectificadoField = value
        End Set
    End Property

End Class
End Namespace
