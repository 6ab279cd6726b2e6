' Carries only a counterparty on top of what RegistroSii supplies, serialized in the SuministroLR
' namespace. Compared with LRAgenciasViajesType it drops ImporteTotal and EntidadSucedida. A
' Contraparte left Nothing is simply omitted from the output.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018")>
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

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

    End Class
End Namespace
