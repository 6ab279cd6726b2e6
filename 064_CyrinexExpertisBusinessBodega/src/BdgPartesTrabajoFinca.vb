''' <summary>
''' The vineyards' daily work reports (tbBdgPartesTrabajoFinca, keyed by IDPartesTrabajoFinca): an operator's
''' day of a treatment (IDTipoObra, IDTipoTrabajo, IDSubtipoTrabajo) on a vineyard (IDFinca, its sub-vineyard
''' IDFincaHija) for the vineyard's campaign project (IDObra), with its field objective, hours, overtime,
''' quantity worked, bonus and expense.
''' </summary>
Public Class BdgPartesTrabajoFinca
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgPartesTrabajoFinca"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClave)
    End Sub

    ''' <summary>A report added in the query's grid takes a new key.</summary>
    <Task()> Public Shared Sub AsignarClave(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDPartesTrabajoFinca")) = 0 Then data("IDPartesTrabajoFinca") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>The day, crew, treatment, vineyard, sub-vineyard and field objective of the reports to generate.</summary>
    <Serializable()> Public Class dataGenerarPartesTrabajoFinca
        Public Fecha As Date
        Public IDGrupo As String
        Public IDTipoObra As String
        Public IDTipoTrabajo As String
        Public IDSubTipoTrabajo As String
        Public IDFinca As Object
        Public IDFincaHija As Object
        Public IDObjetivoCampo As String
        ''' <summary>The reports already written for that day are deleted first.</summary>
        Public BorrarPartesExistentes As Boolean

        Public Sub New(ByVal Fecha As Date, ByVal IDGrupo As String, ByVal IDTipoObra As String, ByVal IDTipoTrabajo As String, ByVal IDSubTipoTrabajo As String, ByVal IDFinca As Object, ByVal IDFincaHija As Object, ByVal IDObjetivoCampo As String)
            Me.Fecha = Fecha
            Me.IDGrupo = IDGrupo
            Me.IDTipoObra = IDTipoObra
            Me.IDTipoTrabajo = IDTipoTrabajo
            Me.IDSubTipoTrabajo = IDSubTipoTrabajo
            Me.IDFinca = IDFinca
            Me.IDFincaHija = IDFincaHija
            Me.IDObjetivoCampo = IDObjetivoCampo
        End Sub
    End Class

    ''' <summary>
    ''' A report for the day for each operator of the crew (tbMaestroGrupoOperarioLinea): the treatment, the
    ''' vineyard and sub-vineyard, the vineyard's campaign project (IDObraCampaña) and the objective, its hours,
    ''' overtime, quantity, bonus and expense at zero, to be filled in the query. With BorrarPartesExistentes
    ''' the day's reports are deleted first. A vineyard without a campaign project generates nothing.
    ''' </summary>
    <Task()> Public Shared Sub GenerarPartesTrabajoFinca(ByVal data As dataGenerarPartesTrabajoFinca, ByVal services As ServiceProvider)
        Dim finca As DataTable = New BdgFinca().SelOnPrimaryKey(data.IDFinca)
        If finca.Rows.Count = 0 OrElse Length(finca.Rows(0)("IDObraCampaña")) = 0 Then
            ApplicationService.GenerateError("La Finca no tiene Obra Campaña.")
        End If
        Dim operarios As DataTable = AdminData.GetData("tbMaestroGrupoOperarioLinea", New StringFilterItem("IDGrupo", data.IDGrupo), "IDOperario", "IDOperario")
        If operarios.Rows.Count = 0 Then ApplicationService.GenerateError("El Grupo | no tiene operarios.", data.IDGrupo)

        Dim bo As New BdgPartesTrabajoFinca
        Dim partes As DataTable = bo.AddNew
        For Each op As DataRow In operarios.Rows
            Dim dr As DataRow = partes.NewRow
            dr("IDPartesTrabajoFinca") = AdminData.GetAutoNumeric
            dr("Fecha") = data.Fecha
            dr("IDOperario") = op("IDOperario")
            dr("IDTipoObra") = data.IDTipoObra
            dr("IDTipoTrabajo") = data.IDTipoTrabajo
            dr("IDSubtipoTrabajo") = data.IDSubTipoTrabajo
            dr("IDFinca") = data.IDFinca
            If Length(data.IDFincaHija) > 0 Then dr("IDFincaHija") = data.IDFincaHija
            dr("IDObra") = finca.Rows(0)("IDObraCampaña")
            dr("IDObjetivoCampo") = data.IDObjetivoCampo
            dr("HorasTrabajadas") = 0
            dr("HorasExtra") = 0
            dr("CantidadTrabajada") = 0
            dr("Bono") = 0
            dr("Gasto") = 0
            partes.Rows.Add(dr)
        Next

        AdminData.BeginTx()
        Try
            If data.BorrarPartesExistentes Then
                Dim existentes As DataTable = bo.Filter(New DateFilterItem("Fecha", data.Fecha))
                If existentes.Rows.Count > 0 Then bo.Delete(existentes)
            End If
            bo.Update(partes)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx()
            Throw
        End Try
    End Sub

End Class
