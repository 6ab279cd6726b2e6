Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Plant-health problems (pests, diseases, weeds) a treatment is applied against (tbBdgMaestroProblematicaFitosanitaria: IDProblematicaFitosanitaria, DescProblematicaFitosanitaria); the treatments of the notebook and the materials of the grouped work reports name one.
    ''' </summary>
    Public Class BdgProblematicaFitosanitaria
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroProblematicaFitosanitaria"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
