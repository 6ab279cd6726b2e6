' Handles the per-user grouped manufacturing-needs table. During updates, newly added rows that
' carry no user are given the session user. The read and delete tasks work only on that user's
' rows.
Option Compare Text
#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#End Region

Public Class NecesidadesFabricacionAgrup
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constants"

    Private Const cnEntidad As String = "TbPlanifNecesidadesFabricacionAgrup"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Tareas de guardado "

    ''' <summary>
    ''' Registers AsignarUsuario on the update process, so rows added to a table passed to Update
    ''' receive an owner as part of that update.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarUsuario)
    End Sub

    ''' <summary>
    ''' Only rows in Added state are touched, and an IDUsuario that is already filled is kept. For
    ''' example, a modified existing row, or a new row already carrying another user's ID, is left
    ''' unchanged; a new row with an empty IDUsuario gets the session user.
    ''' </summary>
    <Task()> Public Shared Sub AsignarUsuario(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDUsuario")) = 0 Then
                data("IDUsuario") = AdminData.GetSessionInfo.UserID
            End If
        End If
    End Sub

#End Region

    <Task()> Public Shared Sub BorrarFabricacionAgrup(ByVal data As Object, ByVal services As ServiceProvider)
        AdminData.Execute("DELETE FROM tbPlanifNecesidadesFabricacionAgrup WHERE IDUsuario = '" & AdminData.GetSessionInfo.UserID.ToString & "'", ExecuteCommand.Execute, False)
    End Sub

    <Task()> Public Shared Function ObtenerNecFabAgrup(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim oNecFabricacionAgrup As NecesidadesFabricacionAgrup = New NecesidadesFabricacionAgrup
        Return oNecFabricacionAgrup.Filter(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID), Nothing, Nothing)
    End Function

End Class
