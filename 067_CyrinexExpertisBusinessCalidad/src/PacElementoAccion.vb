' Business rules for tbPacElementoAccion. One task is added to the base update process, and it
' gives a row without a key an auto-numeric IDPacElementoAccion.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class PacElementoAccion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPacElementoAccion"

    Public Sub New()
        MyBase.New("tbPacElementoAccion")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf AsignarValoresVacios))
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both added and modified rows are checked. A key is generated with
        ' AdminData.GetAutoNumeric only when IDPacElementoAccion is empty, so rows that already
        ' have an identifier keep it.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDPacElementoAccion")) = 0 Then
                data("IDPacElementoAccion") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
End Class
