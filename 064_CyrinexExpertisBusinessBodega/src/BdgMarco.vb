''' <summary>Planting frames of the vineyards (tbBdgMarco: IDMarco, DescMarco), kept by 005's BdgMarco grid.</summary>
Public Class BdgMarco
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgMarco"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
