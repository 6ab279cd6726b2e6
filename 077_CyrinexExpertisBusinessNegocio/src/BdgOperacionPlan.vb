''' <summary>
''' The winery's planned operations (tbBdgOperacionPlan, keyed by NOperacionPlan). With winery
''' management on, the lots picked on a shipment may hold the operation planned for them
''' (IDOperacionPlan); the shipment screen (156) deletes those operations when their lots are dropped.
''' </summary>
Public Class BdgOperacionPlan
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbBdgOperacionPlan"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
