' Holds the parameters for posting purchase delivery notes, identified by line IDs, built either
' directly or from a simulation.
Imports Cyrinex.Expertis.Business.Financiero
Namespace Global.Cyrinex.Expertis.Business.Financiero
    <Serializable()> _
    Public Class DataPrcContabilizacionAC
        Inherits DataPrcContabilizacion

        ''' <summary>
        ''' Neither constructor sets this field, so it stays False unless a caller assigns it.
        ''' </summary>
        Public AsientoMultipleObligatorio As Boolean
        ''' <summary>
        ''' The initializer gives an empty array, but either constructor replaces it with whatever
        ''' is passed, including Nothing.
        ''' </summary>
        Public IDLineaAlbaran As Integer() = New Integer() {}

        Public Sub New(ByVal IDLineaAlbaran As Integer())
            MyBase.New()
            Me.IDLineaAlbaran = IDLineaAlbaran
        End Sub

        ''' <summary>
        ''' Copies the base simulation settings, then takes the line IDs from the simulation object.
        ''' </summary>
        Public Sub New(ByVal data As DataSimulacionContableInfoAC)
            MyBase.New(data)
            IDLineaAlbaran = data.IDLineaAlbaran
        End Sub

    End Class
End Namespace
