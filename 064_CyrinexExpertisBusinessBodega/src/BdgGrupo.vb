''' <summary>Grower groups (tbBdgGrupo: IDGrupo, DescGrupo and the tariffs IDTarifaT/IDTarifaB their red and white grapes are paid by), kept by 005's BdgGrupo grid.</summary>
Public Class BdgGrupo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgGrupo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
