' Business rules for tbPacCotasCriticas. One task is added to the base update process, and it
' fills an empty primary key with an auto-numeric value before saving.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class PacCotasCriticas
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPacCotasCriticas"

    Public Sub New()
        MyBase.New("tbPacCotasCriticas")

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf AsignarValoresVacios))
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Both new and edited rows are covered. An empty IDPacCotasCriticas is replaced with
        ' AdminData.GetAutoNumeric, and a non-empty one is never overwritten, so keys set by the
        ' caller survive.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDPacCotasCriticas")) = 0 Then
                data("IDPacCotasCriticas") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
End Class
