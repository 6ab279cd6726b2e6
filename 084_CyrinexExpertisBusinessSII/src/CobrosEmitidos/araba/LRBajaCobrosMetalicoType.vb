' Carries only a counterparty on top of what RegistroSii supplies, the same shape as
' LRBajaAgenciasViajesType. Because it is a distinct type, the serializer writes it under its own
' type name in the SuministroLR namespace. Compared with LRCobrosMetalicoType it drops
' ImporteTotal and EntidadSucedida.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.ComponentModel.DesignerCategory("code"),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class LRBajaCobrosMetalicoType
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
