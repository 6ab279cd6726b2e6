''' <summary>The winery's operation types (tbBdgTipoOperacion, keyed by IDTipoOperacion): the movement they make between deposits (TipoMovimiento) and the deposit types of origin and destination (TipoDeposito), their classification, analysis and wine state, the shrinkage allowed, and whether their planned and real costs of materials, machines, labour and sundries are imputed globally. Kept by 005's BdgTipoOperacion with its lines below.</summary>
Public Class BdgTipoOperacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoOperacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
