Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Irrigation types of the vineyards (tbBdgRiego: IDRiego, DescRiego, ClaveDeclaracion), kept by 005's BdgRiego grid; the notebook's crop parcels are offered their declaration codes.
    ''' </summary>
    Public Class BdgRiego
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgRiego"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
