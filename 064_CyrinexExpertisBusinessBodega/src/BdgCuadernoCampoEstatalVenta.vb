Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalVenta, under the notebook's IDCuaderno): the harvest sales.
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalVenta
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalVenta"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
