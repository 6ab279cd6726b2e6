' Identifies an invoice for LRFiltroEmitidasType by serial number and issue date only, with no
' issuer block. Both values are Strings stored unchanged and serialized as elements in declaration
' order, and a value left as Nothing drops its element from the query.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaConsulta2Type
    Inherits Object
    
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This class does not parse the date, so any check of its format happens outside it.
    ''' </summary>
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
