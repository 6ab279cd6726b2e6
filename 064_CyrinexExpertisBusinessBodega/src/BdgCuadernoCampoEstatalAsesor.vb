Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalAsesor, under the notebook's IDCuaderno): the advisers.
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalAsesor
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalAsesor"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
