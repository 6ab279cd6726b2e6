Option Compare Text

''' <summary>
''' The labour of a wine (tbBdgVinoMOD): the worker, category, hour and rate spent on the wine of an
''' operation on a date. New rows get their key on update.
''' </summary>
Public Class BdgVinoMOD
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgVinoMOD"

  Public Sub New()
    MyBase.New(BdgVinoMOD.cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
    If data.RowState = DataRowState.Added Then
      If Length(data("IDVinoMOD")) = 0 OrElse data("IDVinoMOD").Equals(Guid.Empty) Then
        data("IDVinoMOD") = Guid.NewGuid
      End If
    End If
  End Sub

End Class
