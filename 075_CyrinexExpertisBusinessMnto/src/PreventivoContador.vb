''' <summary>
''' Usage counters of the preventive plans (tbPreventivoContador: IDContadorPrev, DescContadorPrev,
''' whether it is reset at each reading, Resetear, how many readings its slope averages, Medidas).
''' PreventivoContadorHist keeps its readings and brings its last reading (Fecha, UltimaMedida) and
''' its slope per day (Pendiente) in line.
''' </summary>
Public Class PreventivoContador
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPreventivoContador"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
