Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' The vineyards (IDFinca) an observation point (IDObservatorio) watches, kept in 007's BdgMntoObservatorio grid.
    ''' </summary>
    Public Class BdgObservatorioFinca
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgObservatorioFinca"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
