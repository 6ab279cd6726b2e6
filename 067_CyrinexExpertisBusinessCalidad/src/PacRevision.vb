' Business rules for tbPacRevision. One task is added to the base update process, and it fills a
' missing key with an auto-numeric value.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class PacRevision
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPacRevision"

    Public Sub New()
        MyBase.New("tbPacRevision")

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf AsignarValoresVacios))
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both added and modified rows pass through here. Only an empty IDPacRevision is replaced
        ' with AdminData.GetAutoNumeric, so a row saved again keeps the key it already had.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDPacRevision")) = 0 Then
                data("IDPacRevision") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
End Class
