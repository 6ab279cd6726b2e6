Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Materials a residue analysis is made on (tbBdgMaestroMaterialAnalizado: IDMaterialAnalizado, DescMaterialAnalizado), offered on the notebook's plant-health analyses.
    ''' </summary>
    Public Class BdgMaterialAnalizado
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroMaterialAnalizado"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
