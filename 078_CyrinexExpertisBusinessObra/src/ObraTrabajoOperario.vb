' Keeps operator lines for a work item in tbObraTrabajoOperario, each tied to an IDObra, IDTrabajo
' and IDOficio, with an optional IDOperario. New rows get an autonumeric IDTrabajoOpe. Choosing an
' operator copies the operator's description and trade from a cache, and validation checks IDObra,
' IDTrabajo and a required IDOficio. Planned hours are kept in step in two places: deleting a row
' takes its HorasPrev off the matching ObraOperario record, and AddTrabajoOperario adds hour
' changes to the line of a trade that has no operator yet.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Public Class ObraTrabajoOperario
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraTrabajoOperario"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " --- AddNew --- "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)

    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    ''' <summary>
    ''' The key is drawn from AdminData.GetAutoNumeric as the new row is created, so it is not taken
    ''' from the caller.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDTrabajoOpe") = AdminData.GetAutoNumeric
    End Sub
#End Region



#Region "Actualizar Horas Previstas Operario Obra"
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarHorasPrev)
    End Sub
    ''' <summary>
    ''' Only rows that carry an operator affect ObraOperario. The first ObraOperario row with the
    ''' same IDObra and IDOperario loses this row's HorasPrev, with nulls counting as 0: 40 hours
    ''' there and 8 here leave 32. When no such row exists, nothing is written.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarHorasPrev(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDOperario")) > 0 Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDObra", data("IDObra")))
            f.Add(New StringFilterItem("IDOperario", data("IDOperario")))
            Dim dtof As DataTable = New ObraOperario().Filter(f)
            If Not dtof Is Nothing AndAlso dtof.Rows.Count > 0 Then
                dtof.Rows(0).Item("HorasPrev") = Nz(dtof.Rows(0).Item("HorasPrev"), 0) - Nz(data("HorasPrev"), 0)
                UpdateTable(dtof)
            End If
        End If
    End Sub
#End Region


    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim brl As New BusinessRules
        brl.Add("IDOperario", AddressOf CambioOperario)
        Return brl
    End Function

    ''' <summary>
    ''' Clearing the operator blanks only DescOperario; IDOficio and DescOficio keep their previous
    ''' values.
    ''' </summary>
    <Task()> Public Shared Sub CambioOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim oInfo As OperarioInfo = services.GetService(Of EntityInfoCache(Of OperarioInfo)).GetEntity(data.Value)
            data.Current("DescOperario") = oInfo.DescOperario
            data.Current("IDOficio") = oInfo.IDOficio
            data.Current("DescOficio") = oInfo.DescOficio
        Else
            data.Current("DescOperario") = DBNull.Value
        End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDOficio)
    End Sub

    <Task()> Public Shared Sub ValidarIDOficio(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        If Length(data("IDOficio")) = 0 Then ApplicationService.GenerateError("El Oficio es un dato obligatorio.")
    End Sub


    ''' <summary>
    ''' Skipped when dr is Nothing or has no IDOficio. The target is the row for the same IDObra,
    ''' IDTrabajo and IDOficio whose IDOperario is null. AddNewForm creates that row when none
    ''' exists, copying the three identifying columns from dr.
    ''' </summary>
    <Task()> Public Shared Sub AddTrabajoOperario(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Not dr Is Nothing Then
            If Length(dr("IDOficio")) > 0 Then
                Dim ht As New ObraTrabajoOperario
                Dim f As New Cyrinex.Expertis.Engine.Filter
                f.Add(New NumberFilterItem("IDObra", dr("IDObra")))
                f.Add(New NumberFilterItem("IDTrabajo", dr("IDTrabajo")))
                f.Add(New StringFilterItem("IDOficio", dr("IDOficio")))
                f.Add(New IsNullFilterItem("IDOperario", True))

                Dim dtObraTrabajoOperario As DataTable = ht.Filter(f)
                If dtObraTrabajoOperario Is Nothing OrElse dtObraTrabajoOperario.Rows.Count = 0 Then
                    dtObraTrabajoOperario = ht.AddNewForm
                    dtObraTrabajoOperario.Rows(0)("IDObra") = dr("IDObra")
                    dtObraTrabajoOperario.Rows(0)("IDTrabajo") = dr("IDTrabajo")
                    dtObraTrabajoOperario.Rows(0).Item("IDOficio") = dr("IDOficio")
                End If
                ' horasPrev holds the negated change, so subtracting it adds hours. A HorasPrevMod
                ' of 8 gives -8 and raises HorasPrev by 8, while a modified row going from 8 to 10
                ' gives 8 - 10 = -2 and raises it by 2. Hours move only when the column exists and
                ' its value is positive.
                Dim horasPrev As Double
                If dr.Table.Columns.Contains("HorasPrevMod") AndAlso Nz(dr("HorasPrevMod"), 0) > 0 Then
                    horasPrev = -dr("HorasPrevMod")
                    If dr.RowState = DataRowState.Modified AndAlso Nz(dr("HorasPrevMod"), 0) <> Nz(dr("HorasPrevMod", DataRowVersion.Original), 0) Then
                        horasPrev = Nz(dr("HorasPrevMod", DataRowVersion.Original), 0) - dr("HorasPrevMod")
                    End If
                    dtObraTrabajoOperario.Rows(0)("HorasPrev") = Nz(dtObraTrabajoOperario.Rows(0)("HorasPrev"), 0) - horasPrev
                End If
                ' Saved even when no hours changed, so a newly created line is still stored.
                UpdateTable(dtObraTrabajoOperario)
            End If
        End If
    End Sub

End Class
