' Business helper for tbBdgHistoricoCosteArticuloVinoCentro that adds one update task generating
' the IDCosteArticuloVinoCentro key for new rows.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class BdgHistoricoCosteArticuloVinoCentro
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgHistoricoCosteArticuloVinoCentro"

  Public Sub New()
    MyBase.New(BdgHistoricoCosteArticuloVinoCentro.cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
    ' Modified and deleted rows are skipped. In an Added row, an IDCosteArticuloVinoCentro that is
    ' empty or Guid.Empty becomes Guid.NewGuid, and any other value stays.
    If data.RowState = DataRowState.Added Then
      If Length(data("IDCosteArticuloVinoCentro")) = 0 OrElse data("IDCosteArticuloVinoCentro").Equals(Guid.Empty) Then
        data("IDCosteArticuloVinoCentro") = Guid.NewGuid
      End If
    End If
  End Sub

End Class
