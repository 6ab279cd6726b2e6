Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Registered plant-health products (tbBdgMaestroRegistroFitosanitario: IDRegistroFitosanitario, DescRegistroFitosanitario, Observaciones); the treatments of the notebook name the registration of the product applied.
    ''' </summary>
    Public Class BdgRegistroFitosanitario
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroRegistroFitosanitario"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
