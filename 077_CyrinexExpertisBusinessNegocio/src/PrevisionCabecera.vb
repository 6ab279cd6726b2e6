''' <summary>
''' A forecast (tbPrevisionCabecera): its type (TipoPrevision, enumtpTipoPrevision) and whether it is
''' the master production plan (PlanMaestro) that the production planning (050) reads and rewrites.
''' </summary>
Public Class PrevisionCabecera
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPrevisionCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
