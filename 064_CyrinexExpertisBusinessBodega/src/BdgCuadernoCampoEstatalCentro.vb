Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalCentro, under the notebook's IDCuaderno): the equipment (work centres) used for treatments.
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalCentro
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalCentro"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
