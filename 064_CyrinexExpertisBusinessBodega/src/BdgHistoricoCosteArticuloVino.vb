' Business helper for tbBdgHistoricoCosteArticuloVino whose single added update task fills in the
' IDCosteArticuloVino key of newly added rows.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class BdgHistoricoCosteArticuloVino
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgHistoricoCosteArticuloVino"

  Public Sub New()
    MyBase.New(BdgHistoricoCosteArticuloVino.cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
    ' Acts on Added rows only. An IDCosteArticuloVino of zero length or equal to Guid.Empty is
    ' replaced by Guid.NewGuid, so a key the caller already set is kept.
    If data.RowState = DataRowState.Added Then
      If Length(data("IDCosteArticuloVino")) = 0 OrElse data("IDCosteArticuloVino").Equals(Guid.Empty) Then
        data("IDCosteArticuloVino") = Guid.NewGuid
      End If
    End If
  End Sub

End Class
