Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalParcelasAgro, under the notebook's IDCuaderno): the crop parcels (vineyards with their SIGPAC data).
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalParcelasAgro
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalParcelasAgro"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
