Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Lines of a field notebook (tbBdgCuadernoCampoEstatalMOD, under the notebook's IDCuaderno): the people (operators) who apply treatments.
    ''' </summary>
    Public Class BdgCuadernoCampoEstatalMOD
        Inherits BdgCuadernoCampoEstatalLinea
        Private Const cnEntidad As String = "tbBdgCuadernoCampoEstatalMOD"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
