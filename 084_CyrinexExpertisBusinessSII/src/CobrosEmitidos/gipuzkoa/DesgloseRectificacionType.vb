' Holds the three rectified amounts of a corrective invoice as plain strings, which XmlSerializer
' reads and writes as child elements in the supply-information schema namespace.
' FacturaRespuestaType reaches it through its ImporteRectificacion property. Nothing here parses
' or range-checks the text, so whatever is set is written verbatim.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class DesgloseRectificacionType
    
    ''' <summary>
    ''' Amounts stay as text. A field left Nothing is left out of the XML rather than written as an
    ''' empty element.
    ''' </summary>
    Private baseRectificadaField As String
    
    Private cuotaRectificadaField As String
    
    Private cuotaRecargoRectificadoField As String
    
    Public Property BaseRectificada() As String
        Get
            Return Me.baseRectificadaField
        End Get
        Set
            Me.baseRectificadaField = value
        End Set
    End Property
    
    Public Property CuotaRectificada() As String
        Get
            Return Me.cuotaRectificadaField
        End Get
        Set
            Me.cuotaRectificadaField = value
        End Set
    End Property
    
    Public Property CuotaRecargoRectificado() As String
        Get
            Return Me.cuotaRecargoRectificadoField
        End Get
        Set
            Me.cuotaRecargoRectificadoField = value
        End Set
    End Property
End Class

End Namespace
