' Simulation settings for delivery-note posting that carry the delivery note line IDs to be
' simulated, together with the posting type.
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Global.Cyrinex.Expertis.Business.Financiero
    <Serializable()> _
    Public Class DataSimulacionContableInfoAC
        Inherits DataSimulacionContableInfo

        ''' <summary>
        ''' The initializer gives an empty array, but the constructor overwrites it with the
        ''' argument as given.
        ''' </summary>
        Public IDLineaAlbaran As Integer() = New Integer() {}

        Public Sub New(ByVal TipoContabilizacion As enumTipoContabilizacion, ByVal IDLineaAlbaran As Integer())
            MyBase.New(TipoContabilizacion)
            Me.IDLineaAlbaran = IDLineaAlbaran
        End Sub

    End Class
End Namespace
