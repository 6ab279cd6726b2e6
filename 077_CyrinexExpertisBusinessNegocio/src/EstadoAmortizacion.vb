''' <summary>States of a fixed asset (tbMaestroEstadoAmortizacion: IDEstado and whether it is subject to accounting, technical and tax depreciation), kept by 037's MntoEstados.</summary>
Public Class EstadoAmortizacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroEstadoAmortizacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
