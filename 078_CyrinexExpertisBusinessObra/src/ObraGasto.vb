' Option Compare Text makes string comparisons in this file case-insensitive. The class manages
' tbObraGasto rows through the engine's business-process pipeline. When a row is added,
' FillDefaultValues sets IDLineaGasto from AdminData.GetAutoNumeric. Field-change rules keep three
' amounts consistent: editing ImpPrevGastoA or MargenPrev recomputes ImpPrevGastoVentaA, editing
' ImpPrevGastoVentaA recomputes MargenPrev, and a CodTrabajo change runs
' GeneralObras.EvaluarFacturable. Validation adds the GeneralObras checks on IDObra and IDTrabajo
' after the base tasks.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class ObraGasto
    Inherits BusinessHelper
    ''' <summary>
    ''' Passed to the BusinessHelper constructor as the entity this helper works on.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraGasto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#Region " Addnew "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Registered after the base addnew tasks. FillDefaultValues only delegates to
        ' AsignarClavePrimaria, so further defaults would be added there.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' The key is taken from the shared auto-numeric source when the row is created, not
        ' supplied by the caller.
        data("IDLineaGasto") = AdminData.GetAutoNumeric
    End Sub
#End Region
#Region " BusinessRules "
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        Dim br As New Engine.BE.BusinessRules
        br.Add("CodTrabajo", AddressOf CambioCodTrabajo)
        ' ImpPrevGastoA and MargenPrev both feed the sale amount, so a change to either one
        ' recomputes ImpPrevGastoVentaA.
        br.Add("ImpPrevGastoA", AddressOf RecalcularImporteVenta)
        br.Add("MargenPrev", AddressOf RecalcularImporteVenta)
        br.Add("ImpPrevGastoVentaA", AddressOf RecalcularMargen)
        Return br
    End Function
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CambioCodTrabajo(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' An empty CodTrabajo skips the evaluation and leaves other fields untouched.
        If Length(data.Value) > 0 Then
            ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.EvaluarFacturable, data.Current, services)
        End If
    End Sub
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub RecalcularImporteVenta(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' Empty input is ignored. Non-numeric input raises an error, and the new value is not
        ' written to the row.
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' The new value is written first so that the reads below see it. For example,
                ' setting MargenPrev to 20 with ImpPrevGastoA at 100 passes 20 and 100.
                data.Current(data.ColumnName) = data.Value
                ' Null fields are read as 0. ValidarMargen runs on the same two values before
                ' AplicarMargen.
                Dim dVal As New Business.General.Comunes.DatosValidarMargen(CDbl(Nz(data.Current("MargenPrev"), 0)), CDbl(Nz(data.Current("ImpPrevGastoA"), 0)))
                ExecuteTask(Of Business.General.Comunes.DatosValidarMargen)(AddressOf Business.General.Comunes.ValidarMargen, dVal, services)
                Dim dAp As New Business.General.Comunes.datosAplicarMargen(CDbl(Nz(data.Current("ImpPrevGastoA"), 0)), CDbl(Nz(data.Current("MargenPrev"), 0)))
                ExecuteTask(Of Business.General.Comunes.datosAplicarMargen)(AddressOf Business.General.Comunes.AplicarMargen, dAp, services)
                ' If AplicarMargen cancels, ImpPrevGastoVentaA keeps its old value and no rounding
                ' runs.
                If Not dAp.Cancel Then
                    data.Current("ImpPrevGastoVentaA") = dAp.Venta
                    ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub RecalcularMargen(ByVal data As Engine.BE.BusinessRuleData, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                ' Written first so that CalcularMargen pairs the new sale amount with the stored
                ' ImpPrevGastoA, with nulls read as 0.
                data.Current(data.ColumnName) = data.Value
                Dim dAp As New Business.General.Comunes.DatosCalculoMargen(CDbl(Nz(data.Current("ImpPrevGastoVentaA"), 0)), CDbl(Nz(data.Current("ImpPrevGastoA"), 0)))
                ' The Double returned by CalcularMargen replaces MargenPrev directly, with no
                ' validation or rounding step.
                data.Current("MargenPrev") = ExecuteTask(Of Business.General.Comunes.DatosCalculoMargen, Double)(AddressOf Business.General.Comunes.CalcularMargen, dAp, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub
#End Region
#Region " Validate "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Registered in this order after the base validate tasks: IDObra first, then IDTrabajo.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
    End Sub
#End Region
End Class
