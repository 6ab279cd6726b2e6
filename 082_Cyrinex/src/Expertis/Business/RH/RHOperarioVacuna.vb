' Business entity for the tbRHOperarioVacuna table, whose rows pair an IDOperario with an
' IDVacuna. It adds one validation task and one update task to the base class's processes, and
' each runs on a single DataRow with a ServiceProvider.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Extensions
Imports Cyrinex.Expertis.Engine.DAL

Namespace Expertis.Business.RH
Public Class RHOperarioVacuna
    Inherits BusinessHelper

   Private Const cnEntidad As String = "tbRHOperarioVacuna"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validaciones"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Registered after the base class's validation tasks.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A zero Length counts as missing, and the operario is checked before the vacuna.
        If Length(data("IDOperario")) = 0 Then ApplicationService.GenerateError("El Operario es un dato obligatorio.")
        If Length(data("IDVacuna")) = 0 Then ApplicationService.GenerateError("La Vacuna es un dato obligatorio.")
    End Sub
#End Region

#Region "Consistencia"
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows get a key here: modified rows keep theirs, and a key already supplied on a
        ' new row is not overwritten.
        If data.RowState = DataRowState.Added Then
            If Length(data("IdOperarioVacuna")) = 0 Then
                data("IdOperarioVacuna") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
