''' <summary>Kinds of wine shrinkage (tbBdgTipoMermaVino: IDTipoMermaVino, DescTipoMermaVino), by which the wine movements are queried; kept by 005's BdgMntoTipoMermaVino grid.</summary>
Public Class BdgTipoMermaVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoMermaVino"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
