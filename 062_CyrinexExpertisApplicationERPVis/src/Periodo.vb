''' <summary>
''' A timeline lapse that carries a numeric Factor alongside its start and end dates.
''' </summary>
Public Class Periodo
    Inherits TimeLine.Lapse

    Public Factor As Double
    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal oFactor As Double)
        MyBase.New(StartDate, EndDate)
        Factor = oFactor
    End Sub

End Class
