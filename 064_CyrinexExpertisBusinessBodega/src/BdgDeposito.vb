''' <summary>
''' The winery's deposits (tbBdgDeposito, keyed by IDDeposito): tanks, barrels, cages and bottle
''' racks (TipoDeposito), each in a building (IDNave), that hold the wines.
''' </summary>
Public Class BdgDeposito
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDeposito"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
