Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalParcelasMedioAmb, under the notebook's IDCuaderno): the environmental parcels (vineyards in specific zones).
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalParcelasMedioAmb
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalParcelasMedioAmb"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
