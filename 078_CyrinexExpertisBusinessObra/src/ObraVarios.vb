' Keeps a works line of miscellaneous costs (table tbObraVarios) consistent, and Option Compare
' Text makes string comparisons in this file case-insensitive. On add, the line receives its
' IDLineaVarios key. On validation, its IDObra and IDTrabajo are checked through GeneralObras. Its
' business rules link cost (ImpPrevVariosA), margin (MargenPrev) and sale amount
' (ImpPrevVariosVentaA): editing cost or margin recomputes the sale, and editing the sale
' recomputes the margin.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Public Class ObraVarios
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to BusinessHelper, which ties this class to the tbObraVarios table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraVarios"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validaciones y procesos"

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        ' Added after the base add-new tasks, so the key is filled after any defaults the base
        ' registers.
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Acciones predeterminadas para la entidad
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Key comes from AdminData.GetAutoNumeric rather than from the caller, so any
        ' IDLineaVarios value already on the row is overwritten.
        data("IDLineaVarios") = AdminData.GetAutoNumeric
    End Sub
    ' Tareas de validación de la entidad
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Runs after the base validation tasks, with the IDObra check registered before the
        ' IDTrabajo check.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
    End Sub

#End Region

#Region "BusinessRules"

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim oBrs As New BusinessRules
        ' Cost and margin share one rule while the sale has its own, so each edit recomputes only
        ' the field the user did not type.
        oBrs.Add("CodTrabajo", AddressOf CambioCodTrabajo)
        oBrs.Add("ImpPrevVariosA", AddressOf RecalcularImporteVenta)
        oBrs.Add("MargenPrev", AddressOf RecalcularImporteVenta)
        oBrs.Add("ImpPrevVariosVentaA", AddressOf RecalcularMargen)

        Return oBrs
    End Function

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CambioCodTrabajo(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        ' An empty work code skips EvaluarFacturable, leaving the row's current state as it is.
        If Length(data.Value) > 0 Then
            ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.EvaluarFacturable, data.Current, services)
        End If
    End Sub

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub RecalcularImporteVenta(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Value) > 0 Then

            If IsNumeric(data.Value) Then
                ' The new value is stored on the row first, because the following steps read the
                ' row and would otherwise see the old value.
                data.Current.Item(data.ColumnName) = data.Value

                ' Nz turns a null margin or cost into 0, so a partly filled row still reaches
                ' ValidarMargen and AplicarMargen.
                Dim oValidarMargen As New Comunes.DatosValidarMargen(Nz(data.Current("MargenPrev"), 0), Nz(data.Current("ImpPrevVariosA"), 0))
                ProcessServer.ExecuteTask(Of Comunes.DatosValidarMargen)(AddressOf Comunes.ValidarMargen, oValidarMargen, services)
                Dim datosAplicar As New Comunes.datosAplicarMargen(Nz(data.Current("ImpPrevVariosA"), 0), Nz(data.Current("MargenPrev"), 0))
                ProcessServer.ExecuteTask(Of Comunes.datosAplicarMargen)(AddressOf Comunes.AplicarMargen, datosAplicar, services)
                ' When AplicarMargen sets Cancel, the sale amount is left unchanged and rounding
                ' is skipped.
                If Not datosAplicar.Cancel Then
                    data.Current("ImpPrevVariosVentaA") = datosAplicar.Venta
                    ProcessServer.ExecuteTask(Of Engine.IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If
            Else
                ' A non-numeric entry raises an error rather than being written to the row.
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub RecalcularMargen(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Value) > 0 Then

            If IsNumeric(data.Value) Then
                data.Current.Item(data.ColumnName) = data.Value

                ' Sale comes first and cost second in the constructor, the reverse of the
                ' cost-first order used in RecalcularImporteVenta.
                Dim oDatosCalculoMargen As New Comunes.DatosCalculoMargen(Nz(data.Current("ImpPrevVariosVentaA"), 0), Nz(data.Current("ImpPrevVariosA"), 0))
                ' The margin is overwritten with CalcularMargen's result, with no cancel check and
                ' no rounding step.
                data.Current("MargenPrev") = ProcessServer.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, oDatosCalculoMargen, services)
            Else
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        End If
    End Sub

#End Region
End Class
