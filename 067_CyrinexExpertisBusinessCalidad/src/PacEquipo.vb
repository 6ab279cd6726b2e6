' Business rules for tbPacEquipo. One task is added to the base update process, and it supplies an
' auto-numeric key when a row has none.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class PacEquipo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPacEquipo"

    Public Sub New()
        MyBase.New("tbPacEquipo")

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf AsignarValoresVacios))
    End Sub


    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Added and modified rows are both handled. IDPacEquipo is taken from
        ' AdminData.GetAutoNumeric only when it is empty, so a key that was already given is
        ' preserved.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDPacEquipo")) = 0 Then
                data("IDPacEquipo") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
End Class
