Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalFertilizacion, under the notebook's IDCuaderno): the fertilisations.
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalFertilizacion
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalFertilizacion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
