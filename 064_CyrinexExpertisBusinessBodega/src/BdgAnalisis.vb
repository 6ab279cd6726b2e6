''' <summary>The winery's analyses (tbBdgAnalisis: IDAnalisis, DescAnalisis); an operation type may name the analysis it asks for.</summary>
Public Class BdgAnalisis
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgAnalisis"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
