' Holds the two non-subject amounts of a breakdown as strings. TipoSinDesgloseType and
' TipoSinDesglosePrestacionType both point to this same type, so goods and services share one
' non-subject shape.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class NoSujetaType
    
    ''' <summary>
    ''' Neither amount has a flag. Each is left out only by being Nothing, and nothing here requires
    ''' either one to be set.
    ''' </summary>
    Private importePorArticulos7_14_OtrosField As String
    
    Private importeTAIReglasLocalizacionField As String
    
    Public Property ImportePorArticulos7_14_Otros() As String
        Get
            Return Me.importePorArticulos7_14_OtrosField
        End Get
        Set
            Me.importePorArticulos7_14_OtrosField = value
        End Set
    End Property
    
    Public Property ImporteTAIReglasLocalizacion() As String
        Get
            Return Me.importeTAIReglasLocalizacionField
        End Get
        Set
            Me.importeTAIReglasLocalizacionField = value
        End Set
    End Property
End Class

End Namespace
