''' <summary>The yearly percentages of a depreciation type (tbTipoAmortizacionLinea: IDLineaTipoAmortizacion, IDTipoAmortizacion, NAño, PorcentajeAmortizar).</summary>
Public Class TipoAmortizacionLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbTipoAmortizacionLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
