' Business rules for the tbProcedimientoDepar entity, which pairs a procedure with a department.
' The class hands the entity name to BusinessHelper and registers shared tasks with its process
' pipeline: validation demands both IDs and rejects a new pair that already exists, and update
' fills an empty IDProcDepar with an automatic number. Each task takes the row and a
' ServiceProvider that it does not use.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum.Calidad
Imports System.Timers

Public Class ProcedimientoDepar
    Inherits BusinessHelper

#Region " Constructor  "
    Private Const cnEntidad As String = "tbProcedimientoDepar"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The base class's validation tasks are registered first, then these two are appended in this
    ''' order.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosDuplicados)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A value whose Length is zero counts as missing, and the error is reported through
        ' ApplicationService.
        If Length(data("IDProcedimiento")) = 0 Then ApplicationService.GenerateError("El Procedimiento es un dato obligatorio.")
        If Length(data("IDDepartamento")) = 0 Then ApplicationService.GenerateError("El Departamento es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarDatosDuplicados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows in the Added state are checked, so edits to stored rows skip this lookup.
        If data.RowState = DataRowState.Added Then
            Dim tb As DataTable
            Dim fil As New Filter
            fil.Add("IDProcedimiento", FilterOperator.Equal, data("IDProcedimiento"))
            fil.Add("IDDepartamento", FilterOperator.Equal, data("IDDepartamento"))
            ' A new instance queries the table with both equality filters; for example, adding
            ' procedure P1 with department D1 while a row P1/D1 is stored returns one row and
            ' raises the error below.
            tb = New ProcedimientoDepar().Filter(fil, , )
            If Not tb Is Nothing AndAlso tb.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código de Departamento introducido ya existe.")
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Deleted and Unchanged rows are left alone.
        If (data.RowState = DataRowState.Added) _
                Or (data.RowState = DataRowState.Modified) Then
            ' A row without an IDProcDepar gets one from AdminData.GetAutoNumeric, and a value
            ' that is already set is kept.
            If Length(data("IDProcDepar")) = 0 Then data("IDProcDepar") = AdminData.GetAutoNumeric
        End If
    End Sub
#End Region

End Class
