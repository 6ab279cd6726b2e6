' Business helper for tbBdgHistoricoCosteArticuloVinoUva whose update process gains a task
' assigning IDCosteArticuloVinoUva to newly added rows.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class BdgHistoricoCosteArticuloVinoUva
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgHistoricoCosteArticuloVinoUva"

  Public Sub New()
    MyBase.New(BdgHistoricoCosteArticuloVinoUva.cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
    ' Only an Added row is changed. Its IDCosteArticuloVinoUva is set to Guid.NewGuid when it has
    ' zero length or equals Guid.Empty; otherwise the given key stays.
    If data.RowState = DataRowState.Added Then
      If Length(data("IDCosteArticuloVinoUva")) = 0 OrElse data("IDCosteArticuloVinoUva").Equals(Guid.Empty) Then
        data("IDCosteArticuloVinoUva") = Guid.NewGuid
      End If
    End If
  End Sub

End Class
