' Business entity for the tbCfgRutaAccion table, holding actions attached to a route operation. On
' save, new rows get an automatic key before ReOrdenar re-sequences the other actions of the same
' IDRutaOp and IDOperacion. On delete, the row is marked as deleted and the same re-sequencing
' runs. The field-change rules store each new value, then clear or validate Valor by TipoAccion,
' TipoValor and ObjetoCampo. With Option Compare Text, string comparisons in this file ignore
' case.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL.AdminData
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CfgRutaAccion

    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbCfgRutaAccion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Comprobaciones en el update"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The key task is registered before ReOrdenar so that a new row already holds an
        ' IDRutaAccion when ReOrdenar uses it to exclude the row from its sibling query.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf ReOrdenar)
    End Sub

    ''' <summary>
    ''' Only Added rows with an empty IDRutaAccion get a new number; any row that already carries a
    ''' key keeps it.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDRutaAccion")) = 0 Then
            data("IDRutaAccion") = GetAutoNumeric()
        End If
    End Sub

    <Task()> Public Shared Sub ReOrdenar(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Not dr Is Nothing Then
            Dim obj As CfgRutaAccion
            Dim tabla As System.Data.DataTable
            Dim f As New Filter
            ' Siblings are the actions sharing this row's IDRutaOp and IDOperacion, minus the row
            ' itself. They are read highest Secuencia first, handed with the row to Ordenar, and
            ' the result is saved through a separate instance.
            f.Add(New NumberFilterItem("IDRutaAccion", FilterOperator.NotEqual, dr("IDRutaAccion")))
            f.Add(New NumberFilterItem("IDRutaOp", dr("IDRutaOp")))
            f.Add(New StringFilterItem("IDOperacion", dr("IDOperacion")))

            obj = New CfgRutaAccion
            tabla = obj.Filter(f, "Secuencia DESC")
            If Not IsNothing(tabla) AndAlso tabla.Rows.Count > 0 Then
                tabla = Ordenar(dr, tabla)
                If Not tabla Is Nothing Then obj.Update(tabla)
            End If
        End If
    End Sub

#End Region

#Region "Comprobaciones en el delete"

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.MarcarComoEliminado)
        '' Reordenar luego de eliminar
        deleteProcess.AddTask(Of DataRow)(AddressOf ReOrdenar)
    End Sub
#End Region

    ''' <summary>
    ''' Maps each column name to the handler run when that column changes. Every handler first
    ''' copies data.Value into the current row, so later checks see the new value.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim objMt As New BusinessRules
        objMt.Add("TipoAccion", AddressOf CambioTipoAccion)
        objMt.Add("ObjetoCaracteristica", AddressOf CambioObjetoCaracteristica)
        objMt.Add("Valor", AddressOf CambioValor)
        objMt.Add("TipoValor", AddressOf CambioTipoValor)
        objMt.Add("Secuencia", AddressOf CambioSecuencia)
        Return objMt
    End Function

    ''' <summary>
    ''' Choosing a non-empty action type clears Valor, so a value entered for a previous type is not
    ''' kept.
    ''' </summary>
    <Task()> Public Shared Sub CambioTipoAccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current(data.ColumnName)) > 0 Then
            data.Current("Valor") = DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub CambioObjetoCaracteristica(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current(data.ColumnName)) > 0 Then
        End If
    End Sub

    <Task()> Public Shared Sub CambioValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current(data.ColumnName)) > 0 Then
            ' Only non-empty values are validated; clearing Valor is accepted without checks.
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioValorTipoValor, data, services)
        End If
    End Sub

    <Task()> Public Shared Sub CambioTipoValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        ' Valor is cleared before validation, so the formula lookup in CambioValorTipoValor is
        ' skipped because Valor is then empty.
        If Length(data.Current(data.ColumnName)) > 0 Then
            data.Current("Valor") = DBNull.Value
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CambioValorTipoValor, data, services)
        End If
    End Sub

    ''' <summary>
    ''' The numeric check reads data.ColumnName, so it tests the column whose change triggered the
    ''' rule. Example: TipoAccion Calculo, TipoValor Valor, ObjetoCampo TIEMPO and value "abc" raise
    ''' the error; the same value with another ObjetoCampo passes.
    ''' </summary>
    <Task()> Public Shared Sub CambioValorTipoValor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If data.Current("TipoAccion") = enumTipoAccion.Calculo AndAlso data.Current("TipoValor") = enumTipoValorAccion.Valor AndAlso Not IsNumeric(data.Current(data.ColumnName)) Then
            If data.Current("ObjetoCampo") = enumObjetoCampoRuta.CFGRUTAOP OrElse data.Current("ObjetoCampo") = enumObjetoCampoRuta.TIEMPO Then
                ApplicationService.GenerateError("El Valor ha de ser numérico.")
            End If
        End If

        ' For a Formula value type, the value must match an existing IDFormula in
        ' CfgMaestroFormula, otherwise the error is raised.
        If data.Current("TipoValor") = enumTipoValorAccion.Formula AndAlso Length(data.Current("Valor")) > 0 Then

            Dim tbFormula As DataTable
            Dim filtFormula As New Filter

            filtFormula.Add(New StringFilterItem("IDFormula", data.Current(data.ColumnName)))

            tbFormula = New CfgMaestroFormula().Filter(filtFormula)

            If IsNothing(tbFormula) OrElse tbFormula.Rows.Count = 0 Then
                ApplicationService.GenerateError("La Fórmula no existe.")
            End If
        End If

    End Sub

    <Task()> Public Shared Sub CambioSecuencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        ' An empty Secuencia is accepted and only zero is rejected, so 0 fails while null or 3
        ' pass.
        If Length(data.Current("Secuencia")) > 0 AndAlso data.Current("Secuencia") = 0 Then
            ApplicationService.GenerateError("La Secuencia no puede tomar valor cero.")
        End If
    End Sub

End Class
