Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Justifications of a plant-health treatment (tbBdgMaestroJustificacionFitosanitaria: IDJustificacionFitosanitaria, DescJustificacionFitosanitaria).
    ''' </summary>
    Public Class BdgJustificacionFitosanitaria
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroJustificacionFitosanitaria"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
