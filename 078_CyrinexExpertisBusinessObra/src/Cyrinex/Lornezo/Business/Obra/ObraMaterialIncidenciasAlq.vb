' Business helper for tbObraMaterialIncidenciasAlq rows, each tying an IDIncidenciasAlquiler
' incident and a FechaIncidencia to a material line (IDLineaMaterial, IDMaterial). Deleting a row
' is refused while ObraTrabajoFacturacion holds a row for the same material line whose
' FechaVencimiento equals the incident date. New rows get an autonumeric
' IDLineaMaterialIncidenciasAlq at addnew and again at update. Validation requires IDMaterial,
' FechaIncidencia and IDIncidenciasAlquiler. The business rules match those of ObraIncidenciasAlq,
' but update here runs no follow-up tasks after the key assignment.
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Namespace Global.Cyrinex.Expertis.Business.Obra
Public Class ObraMaterialIncidenciasAlq
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Const cnEntidad As String = "tbObraMaterialIncidenciasAlq"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarBorrado)
    End Sub

    ''' <summary>
    ''' Filters ObraTrabajoFacturacion on two conditions: the row's IDLineaMaterial and a
    ''' FechaVencimiento equal to its FechaIncidencia. Any match makes it call GenerateError. A
    ''' Nothing result or an empty table lets the delete proceed.
    ''' </summary>
    <Task()> Friend Shared Sub ComprobarBorrado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dtValor As DataTable
        Dim fFiltro As Filter

        fFiltro = New Filter
        fFiltro.Add(New NumberFilterItem("IDLineaMaterial", data("IDLineaMaterial")))
        ' Only an exact equality with the incident date counts. Entries for the same material line
        ' on other dates do not block the delete.
        fFiltro.Add(New StringFilterItem("FechaVencimiento", FilterOperator.Equal, data("FechaIncidencia")))

        dtValor = New ObraTrabajoFacturacion().Filter(fFiltro, Nothing, Nothing)

        If Not IsNothing(dtValor) AndAlso dtValor.Rows.Count > 0 Then
            ApplicationService.GenerateError("No se puede borrar esta incidencia. Tiene Hitos pendiente de facturar.")
        End If
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Delegates to the same key task that update registers, so both paths share one rule.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIDLineaMaterialIncidenciasAlq, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarIDLineaMaterialIncidenciasAlq(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Changes only Added rows whose key is still empty. Existing rows and caller-supplied keys
        ' keep their value.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaMaterialIncidenciasAlq")) = 0 Then
                data("IDLineaMaterialIncidenciasAlq") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Three independent required-field checks, each calling GenerateError with its own message
        ' when Length reports zero.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMaterial)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFechaIncidencia)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIncidencia)
    End Sub

    <Task()> Public Shared Sub ValidarMaterial(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDMaterial")) = 0 Then ApplicationService.GenerateError("El Material es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarFechaIncidencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("FechaIncidencia")) = 0 Then ApplicationService.GenerateError("La Fecha Incidencia es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarIncidencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDIncidenciasAlquiler")) = 0 Then ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Repeats the key assignment for rows that reach update without having passed through
        ' addnew.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDLineaMaterialIncidenciasAlq)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim brl As New BusinessRules

        brl.Add("IDIncidenciasAlquiler", AddressOf CambioIncidencia)
        brl.Add("PorcentajeFact", AddressOf CambioPorcentaje)

        Return brl
    End Function

    ''' <summary>
    ''' Runs when IDIncidenciasAlquiler changes. An empty value is ignored. Otherwise the incident
    ''' is read by primary key and its DescIncidenciasAlquiler is copied into the current row.
    ''' GenerateError is called when no row is found.
    ''' </summary>
    <Task()> Public Shared Sub CambioIncidencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim IncAlq As New IncidenciasAlquiler
            Dim dt As DataTable

            dt = IncAlq.SelOnPrimaryKey(data.Value)

            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                data.Current("DescIncidenciasAlquiler") = dt.Rows(0)("DescIncidenciasAlquiler")
            Else
                ApplicationService.GenerateError("La Incidencia no existe.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioPorcentaje(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' An empty value passes. Otherwise IsNumeric decides: "20" passes, "x" fails.
        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("El Porcentaje ha de ser numérico.")
            End If
        End If
    End Sub

End Class
End Namespace
