' Maintains the detail lines of a revision evaluation in tbRHEvaluacionOficioDetalle. Validation
' rejects a line without IdEvaluacionRev. The addnew process gives a freshly added row an auto
' number in IDEvaluacionDetalle, and the update process fills that key only if it is still empty,
' so a number assigned at addnew survives saving. While the row is edited, a change to
' IDProbabilidad or IDConsecuencia looks up the pair in view vNegRHEvalOficioDet to fill
' IDEvaluacion and NivelEvaluacion, and a change to IDAccion copies DescAccion from
' RHRiesgoAccionCorrectora.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BELogic
Imports Cyrinex.Expertis.Engine.Mensajes

Namespace Expertis.Business.RH
' Detalle de evaluación de riesgos de revisión de un oficio
Public Class RHEvaluacionOficioDetalle
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHEvaluacionOficioDetalle"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "+ Task de eventos de BusinessHelper"

#Region "+ Validate"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IdEvaluacionRev")) = 0 Then
            ApplicationService.GenerateError("La evaluación de la revisión es un dato obligatorio.")
        End If

    End Sub

#End Region

#Region "+ UpDate"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    ''' <summary>
    ''' Only rows in Added state are touched, and an IDEvaluacionDetalle already present is kept, so
    ''' a key assigned at addnew or by the caller is not replaced.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            If Length(data("IdEvaluacionDetalle")) = 0 Then
                data("IdEvaluacionDetalle") = AdminData.GetAutoNumeric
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
    ''' Reached through FillDefaultValues. For an Added row it overwrites the key without checking,
    ''' and rows in any other state are left for AsignarValoresVacios to number when saved.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            data("IDEvaluacionDetalle") = AdminData.GetAutoNumeric

        End If

    End Sub

#End Region

#End Region

#Region "+ Reglas de Negocio"

    ''' <summary>
    ''' Each entry binds a column to the handler called when that column changes in the row being
    ''' edited.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim br As New BusinessRules()
        br.Add("IDConsecuencia", AddressOf CambioIDConsecuencia)
        br.Add("IDProbabilidad", AddressOf CambioIDProbabilidad)
        br.Add("IDAccion", AddressOf CambioIDAccion)

        Return br
    End Function

    ''' <summary>
    ''' The lookup runs only when the new consequence and the row's current probability are both
    ''' non-empty; otherwise IDEvaluacion and NivelEvaluacion keep their previous values. Example:
    ''' with IDProbabilidad "P1" already set and IDConsecuencia changed to "C2", the view is
    ''' filtered on P1 and C2 and its first row supplies both fields. If no row matches, both are
    ''' cleared to DBNull rather than keeping values from the earlier combination.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDConsecuencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDProbabilidad")) > 0 Then
            Dim f As New Filter()
            f.Add("IDProbabilidad", FilterOperator.Equal, data.Current("IDProbabilidad"))
            f.Add("IDConsecuencia", FilterOperator.Equal, data.Value)

            Dim dt As DataTable = New DataEngine().Filter("vNegRHEvalOficioDet", f)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                data.Current("IDEvaluacion") = dt.Rows(0).Item("IDEvaluacion")
                data.Current("NivelEvaluacion") = dt.Rows(0).Item("NivelEvaluacion")
            Else
                data.Current("IDEvaluacion") = DBNull.Value
                data.Current("NivelEvaluacion") = DBNull.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup entered from the probability side: the new value is the probability and the
    ''' consequence is read from the current row, so either order of entry ends with the same pair
    ''' being searched.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDProbabilidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDConsecuencia")) > 0 Then
            Dim f As New Filter()
            f.Add("IDProbabilidad", FilterOperator.Equal, data.Value)
            f.Add("IDConsecuencia", FilterOperator.Equal, data.Current("IDConsecuencia"))

            Dim dt As DataTable = New DataEngine().Filter("vNegRHEvalOficioDet", f)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                data.Current("IDEvaluacion") = dt.Rows(0).Item("IDEvaluacion")
                data.Current("NivelEvaluacion") = dt.Rows(0).Item("NivelEvaluacion")
            Else
                data.Current("IDEvaluacion") = DBNull.Value
                data.Current("NivelEvaluacion") = DBNull.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the corrective action by primary key and copies its description. An unknown key clears
    ''' DescAccion, while an emptied IDAccion leaves the previous description in place.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDAccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim bRiesgoAc As New RHRiesgoAccionCorrectora
            Dim dt As DataTable = bRiesgoAc.SelOnPrimaryKey(data.Value)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                data.Current("DescAccion") = dt.Rows(0).Item("DescAccion")
            Else
                data.Current("DescAccion") = DBNull.Value
            End If
        End If
    End Sub

#End Region


End Class

End Namespace
