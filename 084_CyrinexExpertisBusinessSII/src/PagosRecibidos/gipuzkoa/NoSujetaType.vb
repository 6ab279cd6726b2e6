' Holds the not-subject amounts of a breakdown as two strings. XmlSerializer writes them in
' property order and omits any that is Nothing. TipoSinDesgloseType references this class next to
' its SujetaType member.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class NoSujetaType

    ''' <summary>
    ''' Amounts are not parsed, summed or checked for sign here; the text passes through exactly as
    ''' assigned.
    ''' </summary>
    Private importePorArticulos7_14_OtrosField As String

    Private importeTAIReglasLocalizacionField As String

    Public Property ImportePorArticulos7_14_Otros() As String
        Get
            Return Me.importePorArticulos7_14_OtrosField
        End Get
        Set(ByVal value As String)
            Me.importePorArticulos7_14_OtrosField = value
        End Set
    End Property

    Public Property ImporteTAIReglasLocalizacion() As String
        Get
            Return Me.importeTAIReglasLocalizacionField
        End Get
        Set(ByVal value As String)
            Me.importeTAIReglasLocalizacionField = value
        End Set
    End Property
End Class
End Namespace
