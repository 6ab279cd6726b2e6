' Identifies another invoice by its series number and issue date, both as text, for the
' FacturasAgrupadas and FacturasRectificadas arrays of FacturaRespuestaType. XmlSerializer maps it
' in the SuministroInformacion.xsd namespace, and the two properties only store and return their
' strings.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>
    Public Class IDFacturaARType

        ''' <summary>
        ''' No format is enforced: the date stays a String, so whatever date text is set is written
        ''' unchanged and never parsed.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"
        Public Overloads Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal Value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal Value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property
#End Region
    End Class
End Namespace
