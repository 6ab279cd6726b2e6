' Holds the two strings, NumSerieFacturaEmisor and FechaExpedicionFacturaEmisor, that make up each
' item of the FacturasAgrupadas and FacturasRectificadas arrays in FacturaRespuestaType. The class
' is serialized in a different XML namespace from those response classes.
Option Compare Text

Imports Microsoft.VisualBasic
Imports System
Imports System.Xml.Serialization

Namespace OpIntracomunitarias

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
    XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaARType

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Stored and written as given, so the caller supplies the date text in whatever format the
        ''' receiving schema expects; nothing parses it here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Sub New()
        End Sub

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
