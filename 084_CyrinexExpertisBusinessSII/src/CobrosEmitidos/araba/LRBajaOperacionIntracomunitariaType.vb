' Same shape as LRBajaExpedidasType, but keyed by IDFacturaComunitariaType, the identifier type
' that LROperacionIntracomunitariaType also uses. The counterparty and operation detail of that
' record are absent here. It is serialized in the SuministroLR namespace on top of what
' RegistroSii supplies.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.ComponentModel.DesignerCategory("code")>
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Shares its type with LRBajaBienesInversionType and LRBienesInversionType, so an
        ''' identifier object built for one of them can be assigned here without conversion.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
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
