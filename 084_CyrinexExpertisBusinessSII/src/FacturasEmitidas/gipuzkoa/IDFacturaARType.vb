' Identifies an invoice by its issuer's series number and issue date, both held as text. It is the
' item type of the FacturasAgrupadas and FacturasRectificadas arrays in FacturaRespuestaType.
' Unlike IDFacturaImputacionType, it carries no issuer identity.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IDFacturaARType
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' The date string is written as given, with no date parsing or format check.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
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
