''' <summary>
''' Shared values of the project budgets screen: the decimals of currency A's prices and amounts
''' (set when the screen loads, read by its totals), and the margin of a sale over its cost.
''' </summary>
Module ObraPresupGeneral

    Public mintRedondeoPrecA As Integer
    Public mintRedondeoA As Integer

    ''' <summary>The margin in percent, by the application's margin rule (Comunes.CalcularMargen).</summary>
    Public Function CalcularMargen(ByVal dblVenta As Double, ByVal dblCoste As Double) As Double
        Dim dblMargen As Double = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.Comunes.DatosCalculoMargen, Double)(AddressOf Cyrinex.Expertis.Business.General.Comunes.CalcularMargen, New Cyrinex.Expertis.Business.General.Comunes.DatosCalculoMargen(dblVenta, dblCoste))
        Return xRound(dblMargen, 2)
    End Function

End Module
