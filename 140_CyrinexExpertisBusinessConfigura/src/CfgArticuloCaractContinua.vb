' Business entity over the tbCfgArticuloCaractContinua table that gives new rows a generated key
' and reacts to edits of four columns. When ValorMin or ValorMax changes, the new value is stored
' in the row, checked as numeric and passed to General.ValidaValores with the current row and
' context. Precio and Porcentaje follow the same store-and-check path but go to
' General.CalculaPrecioPorcentaje instead. An empty value is stored without any check.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business


Public Class CfgArticuloCaractContinua
    Inherits BusinessHelper

  Private Const cnEntidad As String = "tbCfgArticuloCaractContinua"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' Registered after the base update tasks, so the key is filled during every save. A row
        ' that already carries an IDArtCrtContinua keeps it.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDArtCrtContinua")) = 0 Then data("IDArtCrtContinua") = AdminData.GetAutoNumeric
        End If
    End Sub

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules

        Dim oBrl As New BusinessRules

        oBrl.Add("ValorMin", AddressOf CambioValorMinMax)
        oBrl.Add("ValorMax", AddressOf CambioValorMinMax)
        oBrl.Add("Precio", AddressOf CambioPrecioPorcentaje)
        oBrl.Add("Porcentaje", AddressOf CambioPrecioPorcentaje)

        Return oBrl
    End Function

    <Task()> Public Shared Sub CambioValorMinMax(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The value is written to the row first, so the numeric check and General.ValidaValores
        ' both see it in data.Current.
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current(data.ColumnName)) > 0 Then
            If Not IsNumeric(data.Current(data.ColumnName)) Then ApplicationService.GenerateError("Campo no numérico.")

            General.ValidaValores(data.ColumnName, data.Current, data.Context)

        End If
    End Sub

    <Task()> Public Shared Sub CambioPrecioPorcentaje(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        ' Clearing Precio or Porcentaje skips the numeric check and the recalculation.
        If Length(data.Current(data.ColumnName)) > 0 Then
            If Not IsNumeric(data.Current(data.ColumnName)) Then ApplicationService.GenerateError("Campo no numérico.")

            General.CalculaPrecioPorcentaje(data.ColumnName, data.Current, data.Context)
        End If
    End Sub
End Class
