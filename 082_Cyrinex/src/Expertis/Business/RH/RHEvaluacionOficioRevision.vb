' Maintains the revisions of a risk evaluation for an oficio within a section, in
' tbRHEvaluacionOficioRevision. A new revision gets an auto-numbered IdEvaluacionRev, today's
' FechaRevision, Estado 0 and an empty FechaAprobacion, and saving fills the key only if it is
' still empty. Deleting a revision points the parent RHSeccionOficio row back at the preceding
' revision and saves that row.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BELogic
Imports Cyrinex.Expertis.Engine.Mensajes
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
' Detalle de una revision de un oficio de evaluación de riesgos
Public Class RHEvaluacionOficioRevision
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvaluacionOficioRevision"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "+ Task de eventos de BusinessHelper"

#Region "+ Delete"

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf RestaurarUltimaRevision)
    End Sub

    ''' <summary>
    ''' Earlier revisions are those with the same IDEmpresa, IDSeccion and IDOficio and a lower
    ''' IDEvaluacionRev, sorted by NumRev descending, so the first row becomes IDEvalRevUltima; 0 is
    ''' stored when none exists. Example: with revisions 10, 20 and 30, deleting 30 leaves 20 and
    ''' 10, so the pointer becomes 20 and Evaluado is untouched. Deleting 20 when only 10 and 20
    ''' exist leaves one row, so the pointer becomes 10 and Evaluado becomes False.
    ''' </summary>
    <Task()> Public Shared Sub RestaurarUltimaRevision(ByVal dtrSource As DataRow, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEmpresa", dtrSource("IDEmpresa")))
        f.Add(New StringFilterItem("IDSeccion", dtrSource("IDSeccion")))
        f.Add(New StringFilterItem("IDOficio", dtrSource("IDOficio")))
        f.Add(New NumberFilterItem("IDEvaluacionRev", FilterOperator.LessThan, dtrSource("IDEvaluacionRev")))

        Dim dt As DataTable = New RHEvaluacionOficioRevision().Filter(f, "NumRev DESC")
        If Not dt Is Nothing Then
            Dim dtrSec As DataRow = New RHSeccionOficio().GetItemRow(New Object() {dtrSource("IDEmpresa"), dtrSource("IDSeccion"), dtrSource("IDOficio")})
            If dt.Rows.Count > 0 Then
                dtrSec("IDEvalRevUltima") = dt.Rows(0).Item("IDEvaluacionRev")
            Else
                dtrSec("IDEvalRevUltima") = 0
            End If
            If dt.Rows.Count <= 1 Then
                dtrSec("Evaluado") = False
            End If

            ' The parent row is written through its own table by a separate update call.
            BusinessHelper.UpdateTable(dtrSec.Table)

        End If
    End Sub

#End Region

#Region "+ UpDate"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IdEvaluacionRev")) = 0 Then
                data("IdEvaluacionRev") = AdminData.GetAutoNumeric
            End If
        End If

    End Sub

#End Region

#Region "+ Addnew"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)

        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)

    End Sub

    ''' <summary>
    ''' Unlike AsignarValoresVacios, this overwrites IdEvaluacionRev regardless of row state or
    ''' existing value, so every addnew yields a fresh key.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)

        data("IdEvaluacionRev") = AdminData.GetAutoNumeric
        data("FechaRevision") = Date.Today
        data("Estado") = 0
        data("FechaAprobacion") = DBNull.Value

    End Sub

#End Region

#End Region

End Class

End Namespace
