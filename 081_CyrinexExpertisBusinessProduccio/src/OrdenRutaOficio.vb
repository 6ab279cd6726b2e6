' Manages rows of tbOrdenRutaOficio, adding a key-assigning task to the update process after the
' base update tasks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class OrdenRutaOficio
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Const cnEntidad As String = "tbOrdenRutaOficio"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)

    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
  End Sub

  <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
    ' Only rows being added with an empty key get one from the shared autonumber; supplied keys
    ' and modified rows keep theirs.
    If data.RowState = DataRowState.Added Then
      If Length(data("IDOrdenRutaOficio")) = 0 Then
        data("IDOrdenRutaOficio") = AdminData.GetAutoNumeric
      End If
    End If
  End Sub

End Class
