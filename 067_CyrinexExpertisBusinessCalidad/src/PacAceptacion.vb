' Business rules for tbPacAceptacion. One task is added to the base update process, and it gives a
' row an auto-numeric key when it has none.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class PacAceptacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPacAceptacion"

    Public Sub New()
        MyBase.New("tbPacAceptacion")

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf AsignarValoresVacios))
    End Sub


    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Added and modified rows both qualify, so a modified row whose IDPacAceptacion was
        ' cleared also gets a new value from AdminData.GetAutoNumeric. A row that already has a
        ' key keeps it.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDPacAceptacion")) = 0 Then
                data("IDPacAceptacion") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
End Class
