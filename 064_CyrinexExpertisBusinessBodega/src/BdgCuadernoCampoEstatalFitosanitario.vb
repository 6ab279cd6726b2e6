Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalFitosanitario, under the notebook's IDCuaderno): the plant-health treatments, one table for its six kinds (parcel, advised parcel, seed, post-harvest, premises, transport: IDTipoRegistro 0 to 5, in that order).
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalFitosanitario
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalFitosanitario"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
