''' <summary>The field work targets (tbBdgObjetivosCampo: IDObjetivoCampo, DescObjetivoCampo, the units a day's work aims at (ObjetivoDia), the bonus per unit above it (PremioUnidad), the hours of the working day and the days it is in force (Vigencia)); kept by 005's BdgMntoObjetivosCampo grid, the work reports name one.</summary>
Public Class BdgObjetivosCampo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgObjetivosCampo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
