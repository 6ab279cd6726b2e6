' Identifies an entry by an IDFacturaExpedidaBCType key plus an external reference, on top of what
' RegistroSii supplies, for serialization in the SuministroLR namespace. Both properties are plain
' stores with no checks.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Optional text. Left as Nothing, it is omitted from the XML; set to an empty string, it
        ''' produces an empty element.
        ''' </summary>
        Private refExternaField As String

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class
End Namespace
