''' <summary>
''' How much of each wine stands in each deposit (tbBdgDepositoVino, keyed by IDDeposito and
''' IDVino; Cantidad in the deposit's unit).
''' </summary>
Public Class BdgDepositoVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDepositoVino"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
