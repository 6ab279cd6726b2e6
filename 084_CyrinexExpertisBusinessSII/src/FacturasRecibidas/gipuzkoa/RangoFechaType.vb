' Holds a date range as two strings, Desde and Hasta, written unchanged to the
' SuministroInformacion namespace.
Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class RangoFechaType

    ''' <summary>
    ''' There is no ordering check between the two ends: a Desde later than Hasta is stored and
    ''' serialized as given.
    ''' </summary>
    Private desdeField As String

    ''' <summary>
    ''' If left Nothing, the upper-bound element is omitted.
    ''' </summary>
    Private hastaField As String

    Public Property Desde() As String
        Get
            Return Me.desdeField
        End Get
        Set(ByVal value As String)
            Me.desdeField = value
        End Set
    End Property

    Public Property Hasta() As String
        Get
            Return Me.hastaField
        End Get
        Set(ByVal value As String)
            Me.hastaField = value
        End Set
    End Property

End Class
End Namespace
