''' <summary>Transport modes (tbMaestroModoTrasporte: IDModoTransporte, DescModoTransporte) of a customer's shipments (intrastat).</summary>
Public Class ModoTrasporte
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroModoTrasporte"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
