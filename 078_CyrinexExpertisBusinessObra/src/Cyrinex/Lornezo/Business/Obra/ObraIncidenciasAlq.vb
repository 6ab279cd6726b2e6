' Business helper for tbObraIncidenciasAlq rows, each tying an IDIncidenciasAlquiler incident to a
' FechaIncidencia and a PorcentajeFact. New rows get an autonumeric IDObraIncidenciasAlq at addnew
' and again at update, so rows that skipped addnew still get a key. Validation requires the date
' and the incident. Business rules copy the incident's description into the row and check that the
' percentage is numeric. Update then runs the shared Comunes tasks and finally passes the row's
' table to IncidenciasAlquiler.ActualizarIncidenciasTrabajo.
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Namespace Global.Cyrinex.Expertis.Business.Obra
Public Class ObraIncidenciasAlq
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Const cnEntidad As String = "tbObraIncidenciasAlq"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs the key assignment through ProcessServer, so the same task serves both addnew and
        ' update.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIDIncidenciasAlquiler, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarIDIncidenciasAlquiler(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The Added check leaves the keys of existing rows alone when this runs again during
        ' update. A non-empty key is never overwritten.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDObraIncidenciasAlq")) = 0 Then
                data("IDObraIncidenciasAlq") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFechas)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIncidencia)
    End Sub

    <Task()> Public Shared Sub ValidarFechas(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("FechaIncidencia")) = 0 Then ApplicationService.GenerateError("La fecha de la incidencia es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarIncidencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDIncidenciasAlquiler")) = 0 Then ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The key is assigned before UpdateEntityRow and MarcarComoActualizado, so those tasks see
        ' a row whose key is already set. ActualizarIncidenciasTrabajo runs last.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDIncidenciasAlquiler)
        updateProcess.AddTask(Of DataRow)(AddressOf Business.General.Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Business.General.Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarIncidenciasTrabajo)
    End Sub

    <Task()> Public Shared Sub ActualizarIncidenciasTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Passes data.Table rather than the single row, so the called task receives every row in
        ' the saved row's table.
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf IncidenciasAlquiler.ActualizarIncidenciasTrabajo, data.Table, services)
    End Sub


    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim brl As New BusinessRules

        brl.Add("IDIncidenciasAlquiler", AddressOf CambioIncidencia)
        brl.Add("PorcentajeFact", AddressOf CambioPorcentaje)

        Return brl
    End Function

    ''' <summary>
    ''' Runs when IDIncidenciasAlquiler changes. An empty value is ignored. Otherwise the incident
    ''' is read by primary key and its DescIncidenciasAlquiler is copied into the current row. If
    ''' nothing comes back, GenerateError is called.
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
        ' An empty percentage passes. A non-empty one must satisfy IsNumeric, so "15" passes while
        ' "abc" fails.
        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("El Porcentaje ha de ser numérico.")
            End If
        End If
    End Sub

End Class
End Namespace
