''' <summary>
''' The winery's wines (tbBdgVino, keyed by IDVino): a lot (Lote) of a wine item (IDArticulo) in a
''' warehouse (IDAlmacen); the deposits hold them (BdgDepositoVino).
''' </summary>
Public Class BdgVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVino"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
