' Maintains risk template detail lines in tbRHPlantillaDetalle. Validation requires
' IDPlantillaRev, IDRiesgo, IDProbabilidad and IDConsecuencia. Saving a new row fills
' IDPlantillaDetalle with an auto number when empty and copies it into IDPlantDetOriginal. While
' the row is edited, probability and consequence changes look up the pair in view
' vNegRHPlantillaDetalle to fill IDEvaluacion and NivelEvaluacion, and an IDAccion change copies
' DescAccion from RHRiesgoAccionCorrectora.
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

Public Class RHPlantillaDetalle
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbRHPlantillaDetalle"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "+ Task de eventos de BusinessHelper"

#Region "+ Validate"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub
    ''' <summary>
    ''' Each of the four fields is checked on its own and has its own message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPlantillaRev")) = 0 Then
            ApplicationService.GenerateError("Plantilla Rev. es un dato obligatorio.")
        End If
        If Length(data("IDRiesgo")) = 0 Then
            ApplicationService.GenerateError("El Riesgo es un dato obligatorio.")
        End If
        If Length(data("IDProbabilidad")) = 0 Then
            ApplicationService.GenerateError("La Probabilidad es un dato obligatorio.")
        End If
        If Length(data("IDConsecuencia")) = 0 Then
            ApplicationService.GenerateError("La Consecuencia es un dato obligatorio.")
        End If
    End Sub

#End Region

#Region "+ Update"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub
    ''' <summary>
    ''' Only Added rows are touched, and for them IDPlantDetOriginal is overwritten with the detail
    ''' key every time, even if it was already set. Example: an empty key receives auto number N and
    ''' IDPlantDetOriginal also becomes N; a new row already carrying 57 keeps 57 in both columns.
    ''' Rows already stored keep whatever IDPlantDetOriginal they have.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDPlantillaDetalle")) = 0 Then
                data("IDPlantillaDetalle") = AdminData.GetAutoNumeric
            End If
            data("IDPlantDetOriginal") = data("IDPlantillaDetalle")
        End If
    End Sub

#End Region

#End Region

#Region "+ Reglas de Negocio"

    ''' <summary>
    ''' Each entry binds a column to the handler called when that column changes during editing.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim br As New BusinessRules()
        br.Add("IDConsecuencia", AddressOf CambioIDConsecuencia)
        br.Add("IDProbabilidad", AddressOf CambioIDProbabilidad)
        br.Add("IDAccion", AddressOf CambioIDAccion)

        Return br

    End Function
    ''' <summary>
    ''' Runs only when the new consequence and the current probability are both non-empty; otherwise
    ''' IDEvaluacion and NivelEvaluacion are left as they were. The first view row for the pair
    ''' supplies both values, and no match clears them. Example: IDProbabilidad "P1" with a new
    ''' IDConsecuencia "C3" and no row for that pair empties both fields.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDConsecuencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDProbabilidad")) > 0 Then
            Dim f As New Filter()
            f.Add("IDProbabilidad", FilterOperator.Equal, data.Current("IDProbabilidad"))
            f.Add("IDConsecuencia", FilterOperator.Equal, data.Value)
            Dim dt As DataTable = New DataEngine().Filter("vNegRHPlantillaDetalle", f)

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
    ''' Same lookup entered from the probability side: the new value is used as IDProbabilidad and
    ''' the consequence is read from the current row.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDProbabilidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDConsecuencia")) > 0 Then
            Dim f As New Filter()
            f.Add("IDProbabilidad", FilterOperator.Equal, data.Value)
            f.Add("IDConsecuencia", FilterOperator.Equal, data.Current("IDConsecuencia"))
            Dim dt As DataTable = New DataEngine().Filter("vNegRHPlantillaDetalle", f)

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
    ''' An unknown action key clears DescAccion, while an empty IDAccion leaves the previous
    ''' description unchanged.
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
