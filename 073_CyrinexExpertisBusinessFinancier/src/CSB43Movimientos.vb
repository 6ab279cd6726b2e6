' Business entity for CSB43 bank-statement movements. On AddNew it gives the row an auto-numbered
' IDMovimiento. On delete, after the base tasks, it runs four tasks in a fixed order: refuse
' movements already linked to a journal entry, delete the row, mark it as eliminated, and finally
' remove the statement header once no movements remain under it.
Imports System.Math
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class CSB43Movimientos
    Inherits BusinessHelper

#Region "Constantes"

    Private Const cnEntidad As String = "tbCSB43Movimientos"

#End Region

#Region "Constructores públicos"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Tareas"

#Region "Addnew"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIdentificador, data, services)
    End Sub
    'Damos valor al Identificador del Movimiento
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The ID is filled only when empty, so an ID supplied by the caller is kept.
        ' FillDefaultValues reaches this method through ProcessServer.ExecuteTask.
        If Length(data("IDMovimiento")) = 0 Then
            data("IDMovimiento") = AdminData.GetAutoNumeric
        End If
    End Sub

#End Region

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub
    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
    End Sub

#End Region

#Region "Borrado"

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarBorradoMovimiento)
        deleteProcess.AddTask(Of DataRow)(AddressOf General.Comunes.DeleteEntityRow)
        deleteProcess.AddTask(Of DataRow)(AddressOf General.Comunes.MarcarComoEliminado)
        deleteProcess.AddTask(Of DataRow)(AddressOf EliminarCabeceraSinMovimentos)
    End Sub


    <Task()> Public Shared Sub ValidarBorradoMovimiento(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A non-empty IDApunte means the movement was posted, since ActualizarMovimientos in
        ' PrcAddApuntesMovimiento sets it, so deletion is refused.
        If Length(data("IDApunte")) > 0 Then
            ApplicationService.GenerateError("El movimiento está asociado a un Apunte del Diario. No se puede eliminar.")
        End If
    End Sub

    <Task()> Public Shared Sub EliminarCabeceraSinMovimentos(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Rows without an IDCSB43 have no header to clean up. This task is registered after the
        ' delete tasks. For example, deleting the last of three movements leaves zero rows for
        ' that IDCSB43, and the header is deleted. A Nothing result skips the delete.
        If Length(data("IDCSB43")) > 0 Then
            Dim filtro As New Filter
            filtro.Add("IDCSB43", FilterOperator.Equal, data("IDCSB43"))
            Dim dtMovimentos As DataTable = New CSB43Movimientos().Filter(filtro, , "IDMovimiento")
            If Not dtMovimentos Is Nothing AndAlso dtMovimentos.Rows.Count = 0 Then
                Dim oCab As New CSB43Cabecera()
                Dim dtCab As DataTable = oCab.Filter(filtro, , "IDCSB43")
                oCab.Delete(dtCab)
            End If
        End If
    End Sub

#End Region

#End Region

End Class
