''' <summary>The states a wine goes through (tbBdgEstadoVino: IDEstadoVino, DescEstadoVino); an operation type may name the state it leaves the wine in.</summary>
Public Class BdgEstadoVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgEstadoVino"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
