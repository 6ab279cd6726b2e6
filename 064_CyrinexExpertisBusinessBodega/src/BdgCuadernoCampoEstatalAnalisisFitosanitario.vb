Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalAnalisisFitosanitario, under the notebook's IDCuaderno): the residue analyses.
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalAnalisisFitosanitario
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalAnalisisFitosanitario"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
