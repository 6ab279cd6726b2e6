''' <summary>Wine categories (tbBdgCategoriaVino: IDCategoriaVino, DescCategoriaVino), kept by 005's BdgMntoCategoriaVino grid.</summary>
Public Class BdgCategoriaVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgCategoriaVino"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
