Option Compare Text

''' <summary>
''' The centres (machines, a building) spent on a wine (tbBdgVinoCentro): the time, its unit, the quantity and the
''' rate, and whether it is charged to the wine's cost. New rows get their key on update.
''' </summary>
Public Class BdgVinoCentro
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgVinoCentro"

  Public Sub New()
    MyBase.New(BdgVinoCentro.cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
    If data.RowState = DataRowState.Added Then
      If Length(data("IDVinoCentro")) = 0 OrElse data("IDVinoCentro").Equals(Guid.Empty) Then
        data("IDVinoCentro") = Guid.NewGuid
      End If
    End If
  End Sub

End Class
