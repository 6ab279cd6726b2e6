' Business object for tbPlanifTempFechasCompras, holding temporary per-user rows. New rows get
' zeroed link, quantity and lead-time columns through FillDefaultValues, which is added to the
' add-new process after the base tasks. ObtenerTempFechas returns only the rows whose IDUsuario
' equals the current session's user ID.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Public Class TempFechasCompras
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPlanifTempFechasCompras"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDOrigen") = 0
        data("IDLineaPlan") = 0
        data("Cantidad") = 0
        data("CantidadNeta") = 0
        data("CantidadUnitaria") = 0
        data("AporteStock") = 0
        data("Plazo") = 0
        ' Origen is zeroed here but not in TempFechasFabricacion.
        data("Origen") = 0
    End Sub

    <Task()> Public Shared Function ObtenerTempFechas(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        ' The data argument is ignored, so the result depends only on the session user.
        Return New TempFechasCompras().Filter(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID), Nothing, Nothing)
    End Function

End Class
