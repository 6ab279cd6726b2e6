' Identifies an invoice by the issuer's series number and issue date. FacturaRespuestaType uses it
' as the entry type for both its grouped and its rectified invoice lists. It maps to the
' SuministroInformacion namespace through the short XmlType form of the attribute.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 XmlType([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class IDFacturaARType

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Kept as text; nothing here parses or checks the date.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property

End Class
End Namespace
