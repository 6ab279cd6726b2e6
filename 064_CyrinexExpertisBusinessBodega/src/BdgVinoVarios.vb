''' <summary>
''' A wine's other costs (tbBdgVinoVarios): by kind, fixed (TipoCosteFV 0) or variable and whether fiscal; the
''' cost breakdown's other costs' grid (005 frmDesgloseCostes) reads them.
''' </summary>
Public Class BdgVinoVarios
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbBdgVinoVarios"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
