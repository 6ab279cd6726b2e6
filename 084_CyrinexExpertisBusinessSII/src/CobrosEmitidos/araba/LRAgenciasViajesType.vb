' Record type in the SuministroLR namespace that adds a counterparty, a total amount and an
' EntidadSucedida to what RegistroSii supplies. All three are plain stores with no validation.
' XmlSerializer writes them in declaration order and skips any left Nothing.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.ComponentModel.DesignerCategory("code"),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Kept as text, so the amount goes into the XML exactly as the caller formatted it. This
        ''' class does no rounding and no decimal-separator conversion; for example, "1234.50" is
        ''' written unchanged.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

#Region " Constructores "

        Public Sub New()
        End Sub


#End Region

        ''' <remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
End Namespace
