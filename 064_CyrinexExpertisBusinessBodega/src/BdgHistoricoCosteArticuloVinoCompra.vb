' Business helper for tbBdgHistoricoCosteArticuloVinoCompra whose update process gains a task that
' assigns the IDCosteArticuloVinoCompra key to new rows.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class BdgHistoricoCosteArticuloVinoCompra
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgHistoricoCosteArticuloVinoCompra"

  Public Sub New()
    MyBase.New(BdgHistoricoCosteArticuloVinoCompra.cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
    ' Only an Added row qualifies. Its IDCosteArticuloVinoCompra is overwritten with Guid.NewGuid
    ' when it has zero length or holds Guid.Empty, so a key set earlier survives.
    If data.RowState = DataRowState.Added Then
      If Length(data("IDCosteArticuloVinoCompra")) = 0 OrElse data("IDCosteArticuloVinoCompra").Equals(Guid.Empty) Then
        data("IDCosteArticuloVinoCompra") = Guid.NewGuid
      End If
    End If
  End Sub

End Class
