' Stores activity–resource assignment rows through the base helper's process pipeline. On addnew,
' a new auto-numeric ID is written into the row. Validation rejects rows whose activity or
' resource is empty. On update, a blank ID is refilled, and for inserted rows the table is
' searched for the same activity and resource pair, raising an error if one is found. Each step is
' a shared task that takes the DataRow and ServiceProvider and is registered after the base
' class's own tasks.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Resources assigned to a company activity. Each pair of activity and resource may appear only
''' once.
''' </summary>
Public Class EmpresaRecursoActividad
    Inherits BusinessHelper

#Region "Contructor"

    Public Sub New()
        ' Passes the table name to the base helper, which ties every filter and save from this
        ' class to that table.
        MyBase.New(cnEntidad)
    End Sub

    Private Const cnEntidad As String = "tbEmpresaActividadRecurso"

#End Region

#Region "Addnew"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' The registered task does no work itself; it hands the row and services on to
        ' AsignarValoresPredeterminados as a nested task.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Written without checking the current value, so any ID already in a new row is replaced.
        data("IDActividadRecurso") = AdminData.GetAutoNumeric()
    End Sub

#End Region

#Region "Validate"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The activity is checked before the resource, so an empty activity is reported first.
        If Length(data("IDActividad")) = 0 Then ApplicationService.GenerateError("La Actividad es un dato obligatorio.")
        If Length(data("IDRecurso")) = 0 Then ApplicationService.GenerateError("El Recurso es un dato obligatorio.")
    End Sub
#End Region

#Region "Update"
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
        ' The ID is refilled before the uniqueness check, so both tasks see the same row with its
        ' ID set.
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarInformacionUnica)
    End Sub
    ''' <summary>
    ''' Also runs for modified rows, so a row whose ID was cleared gets a fresh one.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Deleted and unchanged rows fall through untouched.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then

            ' Only a blank ID is replaced, so a modified row keeps its existing ID.
            If Length(data("IDActividadRecurso")) = 0 Then data("IDActividadRecurso") = AdminData.GetAutoNumeric()
        End If
    End Sub
    ''' <summary>
    ''' Duplicates are checked only on insert. Validation has already made sure both keys are
    ''' present, so the filter never runs on empty values.
    ''' </summary>
    <Task()> Public Shared Sub ValidarInformacionUnica(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            Dim oFltr As New Filter
            ' A stored row counts as a duplicate only if both filter items match; the activity is
            ' compared as a number and the resource as a string.
            oFltr.Add(New NumberFilterItem("IDActividad", data("IDActividad")))
            oFltr.Add(New StringFilterItem("IDRecurso", data("IDRecurso")))
            ' A fresh helper is needed because this shared method has no instance, and it queries
            ' the same table.
            dt = New EmpresaRecursoActividad().Filter(oFltr)
            ' The Nothing check covers a missing result, and any single matching row is enough to
            ' fail.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("Ya existe este Recurso para la Actividad actual.")
        End If
    End Sub
#End Region

End Class
