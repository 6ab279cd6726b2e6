' Business helper for tbObraTrabajoIncidenciasAlq rows, each tying an IDIncidenciasAlquiler
' incident and a FechaIncidencia to an IDTrabajo. New rows get an autonumeric
' IDTrabajoIncidenciasAlq at addnew and again at update. Validation requires the date, the
' incident and IDTrabajo. Update runs the shared Comunes tasks and then passes the row's table to
' IncidenciasAlquiler.ActualizarIncidenciasMaterial, where ObraIncidenciasAlq calls
' ActualizarIncidenciasTrabajo instead. The business rules copy the incident description and check
' that PorcentajeFact is numeric.
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Namespace Global.Cyrinex.Expertis.Business.Obra
Public Class ObraTrabajoIncidenciasAlq
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Const cnEntidad As String = "tbObraTrabajoIncidenciasAlq"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs the key task through ProcessServer, so addnew and update apply the same rule.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIDTrabajoIncidenciasAlq, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarIDTrabajoIncidenciasAlq(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only Added rows with an empty IDTrabajoIncidenciasAlq get a new key. Existing rows and
        ' keys the caller already supplied are left unchanged.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTrabajoIncidenciasAlq")) = 0 Then
                data("IDTrabajoIncidenciasAlq") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Each check calls GenerateError with its own message when Length reports the field empty.
        ' The messages name the fecha, the incidencia and the O. Servicio respectively.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFecha)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDIncidencia)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDTrabajo)
    End Sub

    <Task()> Public Shared Sub ValidarFecha(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("FechaIncidencia")) = 0 Then ApplicationService.GenerateError("La Fecha Incidencia es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarIDIncidencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDIncidenciasAlquiler")) = 0 Then ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarIDTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTrabajo")) = 0 Then ApplicationService.GenerateError("La O. Servicio es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Assigning the key first means UpdateEntityRow, MarcarComoActualizado and
        ' ActualizarIncidenciasMaterial all run against a row that already has its key.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDTrabajoIncidenciasAlq)
        updateProcess.AddTask(Of DataRow)(AddressOf Business.General.Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Business.General.Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarIncidenciasMaterial)
    End Sub

    <Task()> Public Shared Sub ActualizarIncidenciasMaterial(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Hands over data.Table, not just the row, so the called task receives every row in the
        ' saved row's table.
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf IncidenciasAlquiler.ActualizarIncidenciasMaterial, data.Table, services)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim brl As New BusinessRules

        brl.Add("IDIncidenciasAlquiler", AddressOf CambioIDIncidencia)
        brl.Add("PorcentajeFact", AddressOf CambioPorcentaje)

        Return brl
    End Function

    ''' <summary>
    ''' Runs when IDIncidenciasAlquiler changes. An empty value is skipped. Otherwise the incident's
    ''' DescIncidenciasAlquiler is read by primary key into the current row, and GenerateError is
    ''' called when no matching row exists.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDIncidencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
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
        ' Empty values pass. Non-empty values must satisfy IsNumeric, for example "10" passes and
        ' "diez" fails.
        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("El Porcentaje ha de ser numérico.")
            End If
        End If
    End Sub

End Class
End Namespace
