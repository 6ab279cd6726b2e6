''' <summary>A working period of a worker on the planner's row (080 dataPeriodo): its dates and the factor of its hours.</summary>
Public Class PeriodoPlanif
    Inherits Lapse

    Public Factor As Double

    Public Sub New(ByVal Inicio As Date, ByVal Fin As Date, ByVal Factor As Double)
        MyBase.New(Inicio, Fin)
        Me.Factor = Factor
    End Sub

End Class
