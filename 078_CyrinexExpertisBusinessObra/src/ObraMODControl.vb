' Keeps the labour control lines of a project in the entity tbObraMODControl. New lines get an
' auto-numbered key. A delete first runs checks that raise errors, then reverses the line's hours
' in resources, tasks and the work-operator record, removes the row, and submits the change
' through the project header. The business rules chain field edits together: changing the work,
' operator, hour type, task, rate, hours or dates updates the dependent fields, finds the planned
' labour line, and recalculates the amount. Option Compare Text makes string comparisons here
' case-insensitive, including the ColumnName tests in CalcularImporte.
Option Compare Text
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Business object for labour control lines; each static task below gets its row or property
''' accessor from the engine's process pipeline.
''' </summary>
Public Class ObraMODControl
    Inherits BE.BusinessHelper


    ''' <summary>
    ''' Entity name passed to the base constructor, which binds this helper to that table.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraMODControl"

#Region "Constructor"

    Public Sub New()
        MyBase.New(cnEntidad)

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Saves of these lines are delegated to the ObraCabecera business object, so updates go
    ''' through the project header.
    ''' </summary>
    Public Overrides ReadOnly Property UpdateDelegatedOn() As BusinessHelper
        Get
            Return BusinessHelper.CreateBusinessObject("ObraCabecera")
        End Get
    End Property

    ''' <summary>
    ''' The base add-new tasks run first, then FillDefaultValues for this entity.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs the key assignment as a task through ProcessServer, sharing the same services.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key always comes from AdminData.GetAutoNumeric; any value already in
        ' IDLineaMODControl is overwritten.
        data("IDLineaMODControl") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>
    ''' The order matters. The three checks run first, so a GenerateError stops the delete before
    ''' any hours are reversed. The recalculation tasks run before the row is deleted and marked,
    ''' and the header update runs last with the deleted table.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarParteAgrupadoMod)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarParteTrabajoFinca)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarFacturado)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarRecursos)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarTareas)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarObraTrabajoOperario)
        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.DeleteEntityRow)
        deleteProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoEliminado)
        deleteProcess.AddTask(Of DataRow)(AddressOf ActualizarCabecera)
    End Sub

    <Task()> Public Shared Sub ValidarParteAgrupadoMod(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The column is checked first because the table may not carry it; if the column is absent,
        ' the check passes.
        If data.Table.Columns.Contains("IDParteAgrupadoMod") Then
            If Length(data("IDParteAgrupadoMod")) > 0 Then
                ApplicationService.GenerateError("No se puede borrar la línea. Forma parte de un Parte Agrupado.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarParteTrabajoFinca(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.Table.Columns.Contains("IDPartesTrabajoFinca") Then
            If Length(data("IDPartesTrabajoFinca")) > 0 Then
                ApplicationService.GenerateError("No se puede borrar la línea. Forma parte de un Parte de Fincas.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ComprobarFacturado(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Nz treats a null Facturado as False, so a line with no invoiced flag can be deleted.
        If CBool(Nz(data("Facturado"), False)) Then
            ApplicationService.GenerateError("No se puede borrar esta línea. Está Facturada.")
        End If
    End Sub

    <Task()> Public Shared Sub ActualizarRecursos(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Sets the current hours to 0 before ProcesoObra.ActualizarRecursos runs; the row's
        ' Original version still keeps the previous hours.
        data("HorasRealMod") = 0
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.ActualizarRecursos, data, services)
    End Sub

    ''' <summary>
    ''' Applies the same zeroing ahead of ProcesoObra.ActualizarTareas.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarTareas(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("HorasRealMod") = 0
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ProcesoObra.ActualizarTareas, data, services)
    End Sub

    <Task()> Public Shared Sub ActualizarObraTrabajoOperario(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dtOT As DataTable
        ' Only lines with a work id touch the work-operator record, which is matched by project,
        ' trade and work.
        If Length(data("IDTrabajo")) > 0 Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDObra", data("IDObra")))
            f.Add(New StringFilterItem("IDOficio", data("IDOficio")))
            f.Add(New NumberFilterItem("IDTrabajo", data("IDTrabajo")))
            dtOT = (New ObraTrabajoOperario).Filter(f)
            If dtOT IsNot Nothing AndAlso dtOT.Rows.Count > 0 Then
                ' Subtracts the Original hours, the value before the zeroing above, from the first
                ' match only. For example, HorasReal 40 and original HorasRealMod 8 give 32.
                dtOT.Rows(0)("HorasReal") -= data("HorasRealMod", DataRowVersion.Original)
            End If
            BusinessHelper.UpdateTable(dtOT)
        End If
    End Sub

    <Task()> Public Shared Sub ActualizarCabecera(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim odtCabecera As New ObraCabecera
        ' Loads the header by project id and sends it in an UpdatePackage, with this line's table
        ' attached as deleted data under the key ObraMODControl.
        Dim dtcabecera As DataTable = odtCabecera.SelOnPrimaryKey(data("IdObra"))
        Dim updatePackage As New UpdatePackage(dtcabecera)
        updatePackage.DeletedData("ObraMODControl") = data.Table
        BusinessHelper.UpdatePackage(updatePackage)
    End Sub


    ''' <summary>
    ''' Adds the project id check from GeneralObras after the base validations.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
    End Sub

    ''' <summary>
    ''' Maps each column to its handler. TasaRealModA, HorasViaje and HorasRealMod share
    ''' CalcularImporte, and the four date and time columns share CambioFechaHora.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim brBusinessRules As New BusinessRules

        brBusinessRules.Add("IDObra", AddressOf CambioIDObra)
        brBusinessRules.Add("IDTrabajo", AddressOf CambioIDTrabajo)
        brBusinessRules.Add("IDOperario", AddressOf CambioIDOperario)
        brBusinessRules.Add("IDHora", AddressOf CambioIDHora)
        brBusinessRules.Add("IDTarea", AddressOf CambioTarea)
        brBusinessRules.Add("TasaRealModA", AddressOf CalcularImporte)
        brBusinessRules.Add("HorasViaje", AddressOf CalcularImporte)
        brBusinessRules.Add("HorasRealMod", AddressOf CalcularImporte)
        brBusinessRules.Add("HoraInicio", AddressOf CambioFechaHora)
        brBusinessRules.Add("HoraFin", AddressOf CambioFechaHora)
        brBusinessRules.Add("FechaInicio", AddressOf CambioFechaHora)
        brBusinessRules.Add("FechaFin", AddressOf CambioFechaHora)

        Return brBusinessRules

    End Function

    ''' <summary>
    ''' Writes the new project, then clears the work and task fields that belonged to the old
    ''' project. The optional fields are cleared only when Current contains them.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDObra(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        data.Current("IDTrabajo") = DBNull.Value
        data.Current("CodTrabajo") = DBNull.Value
        If data.Current.ContainsKey("DescTrabajo") Then
            data.Current("DescTrabajo") = DBNull.Value
        End If
        If data.Current.ContainsKey("IDLineaMod") Then
            data.Current("IDLineaMod") = DBNull.Value
        End If
        If data.Current.ContainsKey("IDTarea") Then
            data.Current("IDTarea") = DBNull.Value
        End If
        If data.Current.ContainsKey("NTarea") Then
            data.Current("NTarea") = DBNull.Value
        End If
        If data.Current.ContainsKey("DescTarea") Then
            data.Current("DescTarea") = DBNull.Value
        End If

        ' An empty project skips the existence check. The error message quotes the entered value.
        If Length(data.Current("IDObra")) <> 0 Then
            Dim Obra As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
            Dim dtObrarows As DataTable = Obra.SelOnPrimaryKey(data.Current("IDObra"))
            If dtObrarows Is Nothing OrElse dtObrarows.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Proyecto | no existe.", Quoted(CStr(data.Value)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the work id and clears the planned line and task fields, which depend on the work.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If data.Current.ContainsKey("IDLineaMod") Then
            data.Current("IDLineaMod") = DBNull.Value
        End If
        If data.Current.ContainsKey("IDTarea") Then
            data.Current("IDTarea") = DBNull.Value
        End If
        If data.Current.ContainsKey("NTarea") Then
            data.Current("NTarea") = DBNull.Value
        End If
        If data.Current.ContainsKey("DescTarea") Then
            data.Current("DescTarea") = DBNull.Value
        End If
        If Length(data.Current(data.ColumnName)) > 0 Then
            ' The work must exist in tbObraTrabajo; otherwise an error is raised with the entered
            ' value.
            Dim dtObraTrabajo As DataTable = AdminData.GetData("tbObraTrabajo", New NumberFilterItem("IDTrabajo", data.Current(data.ColumnName)))
            If dtObraTrabajo Is Nothing OrElse dtObraTrabajo.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Trabajo '|' no existe.", data.Value)
            Else
                ' The remaining steps run only when GeneralObras.ComprobarTTerminado returns rows.
                ' The project is filled from the result only if it is still empty.
                Dim dtObras As DataTable = ProcessServer.ExecuteTask(Of DataRow, DataTable)(AddressOf GeneralObras.ComprobarTTerminado, dtObraTrabajo.Rows(0), services)
                If dtObras IsNot Nothing AndAlso dtObras.Rows.Count > 0 Then
                    If Length(data.Current("IDObra")) = 0 Then
                        data.Current("IDObra") = dtObras.Rows(0)("IDObra")
                        data.Current("NObra") = dtObras.Rows(0)("NObra")
                    End If
                    ' ComprobarLineasMOD runs before EvaluarTrabajoFacturable, and the latter sets
                    ' Facturable only when no planned line matched. So a matched line's billable
                    ' flag wins over the work's flag.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ComprobarLineasMOD, data.Current, services)
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf EvaluarTrabajoFacturable, data.Current, services)
                    If Length(data.Current("IDHora")) > 0 Then
                        ' Reapplies the IDHora rule on a new instance so the rate and amount
                        ' follow the new work. ApplyBusinessRule returns the updated accessor,
                        ' which replaces Current.
                        data.Current = New ObraMODControl().ApplyBusinessRule("IDHora", data.Current("IDHora"), data.Current, data.Context)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the work from vSearchObraTrabajo and always overwrites IDObra and NObra with the
    ''' work's project.
    ''' </summary>
    <Task()> Public Shared Sub EvaluarTrabajoFacturable(ByVal current As Cyrinex.Expertis.Engine.IPropertyAccessor, ByVal services As ServiceProvider)

        Dim dtTrabajo As DataTable = AdminData.GetData("vSearchObraTrabajo", New NumberFilterItem("IDTrabajo", current("IDTrabajo")))
        If dtTrabajo Is Nothing OrElse dtTrabajo.Rows.Count = 0 Then
            ApplicationService.GenerateError("El Trabajo '|' no existe.", current("IDTrabajo"))
        Else
            current("IDObra") = dtTrabajo.Rows(0)("IDObra")
            current("NObra") = dtTrabajo.Rows(0)("NObra")

            ' Facturable is copied only when no planned line is set, the work has a Facturable
            ' value, and its billing type is Hora; otherwise Facturable is left untouched.
            If Length(current("IDLineaMOD")) = 0 AndAlso Length(dtTrabajo.Rows(0)("Facturable")) > 0 AndAlso dtTrabajo.Rows(0)("TipoFacturacion") = BusinessEnum.enumotTipoFacturacion.Hora Then
                current("Facturable") = dtTrabajo.Rows(0)("Facturable")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears any previous planned line, then searches ObraMOD by work, narrowed by category and
    ''' hour type when each is set.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarLineasMOD(ByVal current As Cyrinex.Expertis.Engine.IPropertyAccessor, ByVal services As ServiceProvider)

        If Length(current("IDTrabajo")) > 0 Then
            current("IDLineaMOD") = DBNull.Value
            Dim f As New Filter
            Dim dtLinea As DataTable
            f.Add(New NumberFilterItem("IDTrabajo", current("IDTrabajo")))
            If Length(current("IDCategoria")) > 0 Then
                f.Add(New StringFilterItem("IDCategoria", current("IDCategoria")))
            End If
            If Length(current("IDHora")) > 0 Then
                f.Add(New StringFilterItem("IDHora", current("IDHora")))
            End If
            dtLinea = (New ObraMOD).Filter(f)
            If dtLinea IsNot Nothing AndAlso dtLinea.Rows.Count > 0 Then
                ' Only a unique match fills the fields. For example, a work with lines for two
                ' hour types and no IDHora set yields 2 rows, so IDLineaMOD stays empty and the
                ' price, rate and billable flag keep their values.
                If dtLinea.Rows.Count = 1 Then
                    current("IDLineaMOD") = dtLinea.Rows(0)("IDLineaMod")
                    current("PrecioVentaA") = dtLinea.Rows(0)("PrecioVentaA")
                    ' The real rate starts from the line's planned rate, TasaPrevModA.
                    current("TasaRealModA") = dtLinea.Rows(0)("TasaPrevModA")
                    ' The line makes the entry billable only if the line is billed by hour; any
                    ' other or empty type sets Facturable to False.
                    If Length(dtLinea.Rows(0)("TipoFacturacion")) > 0 AndAlso dtLinea.Rows(0)("TipoFacturacion") = BusinessEnum.enumomodTipoFacturacion.Hora Then
                        current("Facturable") = dtLinea.Rows(0)("Facturable")
                    Else
                        current("Facturable") = False
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' An empty operator changes nothing. Otherwise the operator comes from the EntityInfoCache
    ''' service, not from a direct query.
    ''' </summary>
    <Task()> Public Shared Sub CambioIDOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim odtOperario As OperarioInfo
            Dim cache As EntityInfoCache(Of OperarioInfo) = services.GetService(Of EntityInfoCache(Of OperarioInfo))()
            odtOperario = cache.GetEntity(data.Value)

            ' Clears the hour type and category, then takes the trade from the operator.
            data.Current("IDHora") = DBNull.Value
            data.Current("IDCategoria") = DBNull.Value
            data.Current("IDOficio") = odtOperario.IDOficio
            If Length(odtOperario.IDCategoria) > 0 Then
                data.Current("IDCategoria") = odtOperario.IDCategoria

                Dim IDHoraPredeterminada As String
                ' Looks up the default hour type for the operator's category; an empty result
                ' leaves IDHora null.
                IDHoraPredeterminada = ProcessServer.ExecuteTask(Of String, String)(AddressOf HoraCategoria.GetHoraPredeterminada, odtOperario.IDCategoria, services)
                If Length(IDHoraPredeterminada) > 0 Then
                    data.Current("IDHora") = IDHoraPredeterminada
                End If
                ' The IDHora rule runs even when IDHora is null, which takes its branch that
                ' zeroes the rate, price and amount.
                data.Current = New ObraMODControl().ApplyBusinessRule("IDHora", data.Current("IDHora"), data.Current, data.Context)
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioIDHora(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Resets the planned line, rate and price first, so values from the previous hour type do
        ' not survive.
        data.Current("IDLineaMOD") = DBNull.Value
        data.Current("TasaRealModA") = DBNull.Value
        data.Current("PrecioVentaA") = DBNull.Value
        ' Refreshes the project and billable flag from the work before the new hour type is
        ' written.
        If Length(data.Current("IDTrabajo")) > 0 Then ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf EvaluarTrabajoFacturable, data.Current, services)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ComprobarLineasMOD, data.Current, services)
            ' Hora.ValidaHora returns the hour type row, and its DescHora fills DesHora.
            Dim dtHora As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Hora.ValidaHora, CStr(data.Value), services)
            data.Current("DesHora") = dtHora.Rows(0)("DescHora")
            ' When no planned line matched, the rate comes from
            ' GeneralObras.GetPrecioHoraCategoria instead.
            If Length(data.Current("IDLineaMOD")) = 0 Then ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.GetPrecioHoraCategoria, data.Current, services)

            ' Nulls count as 0 here. For example, a rate of 25 and 8 hours give 200, which is then
            ' rounded by RedondeoImportesA.
            data.Current("ImpRealModA") = Nz(data.Current("TasaRealModA"), 0) * Nz(data.Current("HorasRealMod"), 0)
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
        Else
            ' With no hour type, the description is cleared and the rate, price and amount become
            ' 0 before rounding.
            data.Current("DesHora") = DBNull.Value
            data.Current("TasaRealModA") = 0
            data.Current("PrecioVentaA") = 0
            data.Current("ImpRealModA") = 0
            ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
        End If
    End Sub

    <Task()> Public Shared Sub CambioTarea(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Writes the task id, then checks it against ObraTarea.
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDTarea")) > 0 Then
            Dim nTareaInfo = New ObraTarea
            Dim dtTareas As DataTable = nTareaInfo.SelOnPrimaryKey(data.Current("IDTarea"))
            If dtTareas Is Nothing OrElse dtTareas.Rows.Count = 0 Then
                ApplicationService.GenerateError("La Tarea no existe.")
            ElseIf dtTareas.Rows(0)("Estado") <> BusinessEnum.enumotaEstado.Finalizada Then
                data.Current("NTarea") = dtTareas.Rows(0)("NTarea")
                data.Current("DescTarea") = dtTareas.Rows(0)("DescTarea")
                data.Current("IdTrabajo") = dtTareas.Rows(0)("IdTrabajo")
            Else
                ApplicationService.GenerateError("La tarea | está terminada.", dtTareas.Rows(0)("NTarea"))
            End If
        Else
            ' An empty task clears only DescTarea; NTarea is left as it was.
            data.Current("DescTarea") = DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub CalcularImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Empty input is ignored. Non-numeric input raises an error before anything is
        ' recalculated.
        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("Campo no numérico.")
            Else
                ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Engine.IPropertyAccessor)(AddressOf ComprobarLineasMOD, data.Current, services)
                ' A new rate gives an amount of rate × HorasRealMod, with no rounding step. A
                ' HorasViaje change matches neither branch, so only the planned-line search runs.
                If data.ColumnName = "TasaRealModA" Then
                    data.Current("ImpRealModA") = data.Value * Nz(data.Current("HorasRealMod"), 0)
                ElseIf data.ColumnName = "HorasRealMod" OrElse data.ColumnName = "FechaInicio" Then
                    If Length(data.Current("IDLineaMOD")) = 0 Then ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.GetPrecioHoraCategoria, data.Current, services)
                    ' For new hours, the amount is the current rate × the entered hours, then
                    ' rounded. For example, a rate of 20 and 7.5 hours give 150.
                    data.Current("ImpRealModA") = Nz(data.Current("TasaRealModA"), 0) * data.Value
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, data.Current, services)
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioFechaHora(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim FechaInicio As Date
        Dim FechaFin As Date
        ' Writes the edited date or time first; nothing is computed until both dates are set.
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("FechaInicio")) <> 0 AndAlso Length(data.Current("FechaFin")) <> 0 Then
            ' A non-zero length for HoraFin counts as true here.
            If Length(data.Current("HoraInicio")) > 0 AndAlso Length(data.Current("HoraFin")) Then
                Dim tmInicio As TimeSpan
                Dim tmFin As TimeSpan

                ' Only the hour and minute of each time are added to its date, so seconds are
                ' dropped.
                tmInicio = New TimeSpan(Hour(CDate(Nz(data.Current("HoraInicio"), Nothing))), Minute(CDate(Nz(data.Current("HoraInicio"), Nothing))), 0)
                FechaInicio = CDate(data.Current("FechaInicio")).Add(tmInicio)
                tmFin = New TimeSpan(Hour(CDate(Nz(data.Current("HoraFin"), Nothing))), Minute(CDate(Nz(data.Current("HoraFin"), Nothing))), 0)
                FechaFin = CDate(data.Current("FechaFin")).Add(tmFin)

                If FechaInicio > FechaFin Then
                    ApplicationService.GenerateError("La fecha de inicio no puede ser posterior a la fecha fin.")
                Else
                    ' HorasRealMod is the difference in hours. For example, 08:00 to 16:30 on the
                    ' same day gives 8.5. The HorasRealMod rule then recalculates the amount.
                    data.Current("HorasRealMod") = FechaFin.Subtract(FechaInicio).TotalHours
                    data.Current = New ObraMODControl().ApplyBusinessRule("HorasRealMod", data.Current("HorasRealMod"), data.Current, data.Context)
                End If
            Else
                ' Without both times, the dates are only compared and the hours are not changed.
                If data.Current("FechaInicio") > data.Current("FechaFin") Then
                    ApplicationService.GenerateError("La fecha de inicio no puede ser posterior a la fecha fin.")
                End If
            End If
        End If
    End Sub

#End Region

End Class
