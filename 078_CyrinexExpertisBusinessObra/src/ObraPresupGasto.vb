' Maintains the cost lines of a work budget, each stored as a row of tbObraPresupGasto. A new row
' gets an auto-numbered IdLineaGasto. The margin, cost amount and sale amount are kept consistent
' with each other. Editing the margin or cost validates the pair and recomputes the sale amount.
' Editing the sale amount recomputes the margin instead. Picking an expense copies its
' description, and validation adds checks on the budget and budget-work identifiers.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General.Comunes

Public Class ObraPresupGasto : Inherits BusinessHelper
    ''' <summary>
    ''' Entity name handed to BusinessHelper, which ties this object to that table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraPresupGasto"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Inserción"
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Registered after the base add-new tasks, so the defaults are applied on top of whatever
        ' the base sets.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ' Every new line gets a fresh autonumber, whatever IdLineaGasto it arrived with.
        data("IdLineaGasto") = AdminData.GetAutoNumeric
    End Sub
#End Region

#Region "Cambios"
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oRules As New BusinessRules
        ' The margin and the cost share one handler, because changing either one changes the sale
        ' amount.
        oRules.Add("MargenPresup", AddressOf CambioMargen)
        oRules.Add("ImpPresupGastoA", AddressOf CambioMargen)
        oRules.Add("ImpPresupGastoVentaA", AddressOf CambioImporte)
        oRules.Add("IDGasto", AddressOf CambioGasto)
        Return oRules
    End Function

    <Task()> Public Shared Sub CambioMargen(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)


        ' An empty value does nothing, so the other amounts keep their old values.
        If Length(data.Value) > 0 Then
            Dim diObj As datosAplicarMargen
            Dim diObjV As DatosValidarMargen
            If IsNumeric(data.Value) Then
                ' The new value is written into the row first, so the reads below see it and not
                ' the old value.
                data.Current(data.ColumnName) = data.Value
                ' Nz turns a null margin or cost into 0 before validation.
                diObjV = New DatosValidarMargen(Nz(data.Current("MargenPresup"), 0), Nz(data.Current("ImpPresupGastoA"), 0))
                ProcessServer.ExecuteTask(Of DatosValidarMargen)(AddressOf ValidarMargen, diObjV, services)
                diObj = New datosAplicarMargen(Nz(data.Current("ImpPresupGastoA"), 0), Nz(data.Current("MargenPresup"), 0))
                ProcessServer.ExecuteTask(Of datosAplicarMargen)(AddressOf AplicarMargen, diObj, services)
                ' The sale amount and rounding are applied only when AplicarMargen leaves Cancel
                ' unset.
                If Not diObj.Cancel Then
                    data.Current("ImpPresupGastoVentaA") = diObj.Venta

                    ' Rounding runs last, after the sale amount is written.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)

                End If
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)

        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then

                data.Current(data.ColumnName) = data.Value
                ' The inverse of CambioMargen: the sale amount and cost, with nulls as 0, give the
                ' new margin.
                Dim diObj As New DatosCalculoMargen(Nz(data.Current("ImpPresupGastoVentaA"), 0), Nz(data.Current("ImpPresupGastoA"), 0))
                data.Current("MargenPresup") = ProcessServer.ExecuteTask(Of DatosCalculoMargen, Double)(AddressOf CalcularMargen, diObj, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If

    End Sub

    <Task()> Public Shared Sub CambioGasto(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)

        If Length(data.Value) > 0 Then
            Dim mObr As New Gasto
            Dim dr As DataRow = mObr.GetItemRow(data.Value)
            ' Copies the description from the Gasto row looked up by the chosen IDGasto.
            data.Current("DescGasto") = dr("DescGasto")

        Else
            ' Clearing the expense also clears its description.
            data.Current("DescGasto") = System.DBNull.Value
        End If

    End Sub

#End Region

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' Runs after the base validation tasks.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDPresup)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajoPresup)

    End Sub

#End Region
End Class
