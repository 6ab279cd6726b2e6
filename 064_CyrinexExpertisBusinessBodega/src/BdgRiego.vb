Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Irrigation systems of the field notebook, keyed by their declaration code (tbBdgMaestroRiego: ClaveDeclaracion, DescRiego), offered on the notebook's crop parcels.
    ''' </summary>
    Public Class BdgRiego
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroRiego"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
