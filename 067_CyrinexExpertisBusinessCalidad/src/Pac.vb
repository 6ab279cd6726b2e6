' Business rules for the tbPac entity, attached to the base helper's validate, add-new and update
' processes. On add-new, the general Contador logic loads a default counter into the row. On
' update, a newly added row with an empty IDPac gets its code from that counter, and the default
' counter is loaded first if IDContador is also empty. Validation rejects an added row whose IDPac
' already matches a stored record. Option Compare Text makes string comparisons in the file
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class Pac
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPac"

    Public Sub New()
        MyBase.New("tbPac")

    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf ValidarClavePrimaria))

    End Sub

    ''' <summary>
    ''' Only added rows are checked. If looking up the row's IDPac through SelOnPrimaryKey returns
    ''' any row, the duplicate-code error is raised, so an existing record with the same key blocks
    ''' the insert.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New Pac().SelOnPrimaryKey(data!IDPac)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código introducido ya existe.")
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf FillDefaultValues))
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(New Task(Of DataRow)(AddressOf AsignarContadorPredeterminado), data, services)
    End Sub

    ''' <summary>
    ''' Builds a DatosDefaultCounterValue that carries the row, entity name Pac and field IDPac, and
    ''' passes it to LoadDefaultCounterValue, which works on the row through that parameter.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        'Asignar contador predeterminado
        Dim oCount As New Business.General.Contador

        Dim parameter As New Business.General.Contador.DatosDefaultCounterValue
        parameter.row = data
        parameter.EntityName = "Pac"
        parameter.FieldName = "IDPac"
        ProcessServer.ExecuteTask(Of General.Contador.DatosDefaultCounterValue)(AddressOf Business.General.Contador.LoadDefaultCounterValue, parameter, services)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of DataRow)(AddressOf ValidarPorContador))
    End Sub

    <Task()> Public Shared Sub ValidarPorContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Rows that already have a code, or that are not new, are left as they are.
            If Length(data("IDPac")) = 0 Then
                If Length(data("IDContador")) = 0 Then
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
                End If
                ' The next value of the counter named in IDContador becomes the row's IDPac, so a
                ' code is assigned only when the row is saved.
                data("IDPac") = ProcessServer.ExecuteTask(Of String, String)(AddressOf General.Contador.CounterValueID, CStr(data("IDContador")), services)
            End If
        End If
    End Sub
End Class
