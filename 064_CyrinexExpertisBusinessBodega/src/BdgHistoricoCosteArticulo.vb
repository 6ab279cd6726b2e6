' Business helper for tbBdgHistoricoCosteArticulo. Its update process gets a task that gives new
' rows a fresh Guid in IDCosteArticulo. A separate task reads tbBdgMaestroConceptoCoste through
' AdminData.Filter.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

Public Class BdgHistoricoCosteArticulo
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgHistoricoCosteArticulo"

  Public Sub New()
    MyBase.New(BdgHistoricoCosteArticulo.cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)
    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Overloads Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
    ' Only Added rows are touched, so a modified row keeps its key. A new row whose
    ' IDCosteArticulo has zero length or equals Guid.Empty gets Guid.NewGuid, while a caller-set
    ' Guid stays.
    If data.RowState = DataRowState.Added Then
      If Length(data("IDCosteArticulo")) = 0 OrElse data("IDCosteArticulo").Equals(Guid.Empty) Then
        data("IDCosteArticulo") = Guid.NewGuid
      End If
    End If
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Shared Function GetBdgMaestroConceptoCoste(ByVal data As Object, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataTable
    ' No filter arguments are given (all Nothing) and both flags are False.
    Return AdminData.Filter("tbBdgMaestroConceptoCoste", Nothing, Nothing, Nothing, False, False)
  End Function

End Class
