' Identifies one invoice by its issuer's series number and issue date, both held as strings.
' FacturaRespuestaType uses arrays of it for grouped and rectified invoices, written as
' IDFacturaAgrupada or IDFacturaRectificada items.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class IDFacturaARType
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' The date is kept as text and its format is not checked here, so the caller must supply what
    ''' the schema expects.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

End Namespace
