''' <summary>
''' A settlement of an agent's commissions (tbLiquidacionRepresentante: IDLiquidacion, IDRepresentante,
''' FechaLiquidacion, ImporteLiquidacion), made by Liquidacion.LiquidarRepresentante; its lines are the
''' invoice lines' agents whose IDLiquidacion it is.
''' </summary>
Public Class LiquidacionRepresentante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbLiquidacionRepresentante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
