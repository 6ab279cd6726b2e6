' Business rules, validation and save steps for rows of the "tbPreventivoLinea" entity. While a
' row is edited, the rules for QOperario and TiempoOperario keep TiempoParadaTotal equal to their
' product, and the IDCategoria rule fills DescCategoria from the category lookup. On validate the
' row must have a category, an oficio and a job description. On update, blank quantities and times
' get defaults first, then new rows get an IDLineaPreventivo. Option Compare Text makes string
' comparisons in the file ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data

Public Class PreventivoLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPreventivoLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim oBrs As New BusinessRules
        ' Both operator fields share one handler, so a change to either one recomputes the same
        ' total.
        oBrs.Add("QOperario", AddressOf CambioQTiempoOperario)
        oBrs.Add("TiempoOperario", AddressOf CambioQTiempoOperario)

        oBrs.Add("IDCategoria", AddressOf CambioCategoria)

        Return oBrs
    End Function

    <Task()> Public Shared Sub CambioQTiempoOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' An empty value is skipped completely, so clearing either field neither writes the row
        ' nor recomputes the total.
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' The new value is stored in the row before the multiplication so the product uses
                ' it; for example QOperario 2 and TiempoOperario 1.5 give TiempoParadaTotal 3.
                data.Current(data.ColumnName) = data.Value
                If data.Current.ContainsKey("TiempoParadaTotal") Then
                    ' The total is only recomputed when both factors are present, so a row with
                    ' one factor still blank keeps its old total.
                    If Length(data.Current("QOperario")) > 0 AndAlso Length(data.Current("TiempoOperario")) > 0 Then
                        data.Current("TiempoParadaTotal") = data.Current("QOperario") * data.Current("TiempoOperario")
                    End If
                End If
            Else
                ' Non-numeric input is rejected by putting the row's current value back into the
                ' edited value.
                data.Value = data.Current(data.ColumnName)
            End If
        End If

    End Sub

    <Task()> Public Shared Sub CambioCategoria(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtT As DataTable
        Dim strCategoria As String

        If Length(data.Value) > 0 Then
            strCategoria = data.Value

            ' The description is read from the first row of the table returned by
            ' Categoria.ValidaCategoria for the entered code.
            dtT = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Categoria.ValidaCategoria, strCategoria, services)

            data.Current("DescCategoria") = dtT.Rows(0)("DescCategoria")
        Else
            ' Clearing the category also clears its description, so no stale text is left behind.
            data.Current("DescCategoria") = DBNull.Value
        End If

    End Sub

    'llamadas al validar
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data!IDCategoria) = 0 Then ApplicationService.GenerateError("La Categoría es un dato obligatorio.")
        If Length(data!IDOficio) = 0 Then ApplicationService.GenerateError("El Oficio es un dato obligatorio.")
        If Length(data!DescTrabajo) = 0 Then ApplicationService.GenerateError("La Descripción del Trabajo es un dato obligatorio.")


    End Sub

    'llamadas al actualizar
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The tasks run in the order they are added, after the base class's tasks, so defaults are
        ' filled before the key is assigned.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValores)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)

    End Sub
    <Task()> Public Shared Sub AsignarValores(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Blank operator count, time unit and operator time default to 1, and blank stop time
        ' defaults to 0; TiempoParadaTotal is not recomputed here.
        If Length(data!QOperario) = 0 Then data!QOperario = 1
        If Length(data!UdTiempo) = 0 Then data!UdTiempo = 1
        If Length(data!TiempoOperario) = 0 Then data!TiempoOperario = 1
        If Length(data!TiempoParada) = 0 Then data!TiempoParada = 0


    End Sub
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows get a key, and a key that is already filled is kept, so existing lines
        ' never change identity.
        If data.RowState = DataRowState.Added Then
            If Length(data!IDLineaPreventivo) = 0 Then data!IDLineaPreventivo = AdminData.GetAutoNumeric

        End If
    End Sub

End Class
