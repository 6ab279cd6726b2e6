' Reads planner data from database views and writes plan assignments back. Most read tasks run one
' DataEngine filter over a view and return the rows. GetCalendarioOperarios instead turns calendar
' rows into one dataOperario per operator, each holding a date-ordered linked chain of
' dataPeriodo. UpdatePlanificador takes dataTrabajosPlanificados entries and, for each one,
' deletes, edits or adds a tbOperarioPlan row through OperarioPlan. Option Compare Text makes
' string comparisons case-insensitive, including the operator-change test in the calendar loop.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

<Transactional()> Public Class DatosPlanificador
    Inherits ContextBoundObject

    ''' <summary>
    ''' Returns only operators whose ProgVisible flag is True.
    ''' </summary>
    <Task()> Public Shared Function GetAllOperarios(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New BooleanFilterItem("ProgVisible", True))
        Dim be As New BE.DataEngine
        Return be.Filter("vCF_OperariosPlan", f)
    End Function

    <Task()> Public Shared Function GetCalendarioOperarios(ByVal dtFMin As Date, ByVal services As ServiceProvider) As dataOperario()
        Dim dtCalendario As DataTable
        Dim strfil As String
        Dim NewOperario As dataOperario
        Dim NuevoPeriodo, PeriodoAnterior As dataPeriodo
        Dim HoraDesde As Date
        Dim HoraHasta As Date
        Dim arrOperarios(-1) As dataOperario

        Dim fil As New Filter
        ' Starts one day before dtFMin, so the previous day's periods are loaded too, including
        ' one that crosses midnight into dtFMin.
        fil.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, dtFMin.AddDays(-1)))

        Dim be As New BE.DataEngine
        ' The sort on IDOperario then Fecha is required. The loop starts a new operator each time
        ' the ID changes, so unsorted rows would split one operator into several entries and leave
        ' the chains out of date order.
        dtCalendario = be.Filter("vCF_CalendarioOperarios", fil, , "IDOperario, Fecha")

        strfil = String.Empty
        ' strfil holds the last operator ID seen. An empty table gives an empty array.
        For Each drCalendario As DataRow In dtCalendario.Select
            If strfil <> drCalendario("IDOperario") Then
                strfil = drCalendario("IDOperario")
                NewOperario = New dataOperario(strfil)
                ' Grows the array by one slot and stores the new operator in it.
                ReDim Preserve arrOperarios(arrOperarios.Length)
                arrOperarios(arrOperarios.Length - 1) = NewOperario
            End If
            ' Each period takes its day from Fecha and its hour and minute from Inicio or Fin,
            ' with seconds set to zero.
            HoraDesde = New Date(CType(drCalendario("Fecha"), Date).Year, CType(drCalendario("Fecha"), Date).Month, CType(drCalendario("Fecha"), Date).Day, CType(drCalendario("Inicio"), Date).Hour, CType(drCalendario("Inicio"), Date).Minute, 0)
            HoraHasta = New Date(CType(drCalendario("Fecha"), Date).Year, CType(drCalendario("Fecha"), Date).Month, CType(drCalendario("Fecha"), Date).Day, CType(drCalendario("Fin"), Date).Hour, CType(drCalendario("Fin"), Date).Minute, 0)
            ' An end before the start means the period crosses midnight. For example, Fecha 10th,
            ' Inicio 22:00 and Fin 06:00 give 10th 22:00 to 10th 06:00, and the end moves to 11th
            ' 06:00.
            If HoraHasta < HoraDesde Then
                HoraHasta = HoraHasta.AddDays(1)
            End If
            NuevoPeriodo = New dataPeriodo(HoraDesde, HoraHasta, drCalendario("factor"))
            ' A new operator has no PrimerPeriodo yet, so its first period becomes the chain head
            ' instead of being linked after the previous operator's last period.
            If NewOperario.PrimerPeriodo Is Nothing Then
                NewOperario.PrimerPeriodo = NuevoPeriodo
            Else
                PeriodoAnterior.SiguientePeriodo = NuevoPeriodo
            End If
            PeriodoAnterior = NuevoPeriodo
        Next
        Return arrOperarios
    End Function

    <Task()> Public Shared Function GetTrabajosPlanificados(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 3))
        Dim be As New BE.DataEngine
        Return be.Filter("vNegTrabajosPlanificados", f, , "IDTrabajo,Fecha")
    End Function

    ' Esta función no se va a utilizar, un trabajo de una tarea se planifica sólo si el trabajo está planificado y la 
    ' TareaPlan no está prevista en ninguna tarea de la OT
    <Task()> Public Shared Function GetTareasPlanificadas(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 2))
        Dim be As New BE.DataEngine
        Return be.Filter("vNegTareasPlanificadas", f, , "IDTarea,Fecha")
    End Function

    <Task()> Public Shared Function GetOTsPlanificadas(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim be As New BE.DataEngine
        ' With no filter, this returns every row of the view, ordered by IDOT then Fecha.
        Return be.Filter("vNegOTsPlanificadas", Nothing, , "IDOT,Fecha")
    End Function

    ''' <summary>
    ''' Each entry is handled by its own fields. Delete removes the row, a positive IDOperarioPlan
    ''' edits that row, and any other value adds a new row. An empty array does nothing.
    ''' </summary>
    <Task()> Public Shared Sub UpdatePlanificador(ByVal arrTrabajos() As dataTrabajosPlanificados, ByVal services As ServiceProvider)
        If arrTrabajos.Length > 0 Then
            Dim busTrabajosPlanificados As New OperarioPlan
            Dim dtOperarioPlan As DataTable
            For Each TrabajoPlan As dataTrabajosPlanificados In arrTrabajos
                If TrabajoPlan.Delete Then ' Es un borrado
                    ProcessServer.ExecuteTask(Of Integer)(AddressOf OperarioPlan.BorrarTrabajoPlanificado, TrabajoPlan.IDOperarioPlan, New ServiceProvider)
                Else
                    If TrabajoPlan.IDOperarioPlan > 0 Then
                        dtOperarioPlan = busTrabajosPlanificados.SelOnPrimaryKey(TrabajoPlan.IDOperarioPlan)
                        ' If no row has that key, the entry is skipped without error.
                        If Not dtOperarioPlan Is Nothing AndAlso dtOperarioPlan.Rows.Count > 0 Then
                            ' A value of -1 means the reference was not given, so the stored value
                            ' is kept. Operator, date, hour and hours are always overwritten.
                            If TrabajoPlan.IDTrabajoOpe <> -1 Then dtOperarioPlan.Rows(0)("IDTrabajoOpe") = TrabajoPlan.IDTrabajoOpe
                            If TrabajoPlan.IDTarea <> -1 Then dtOperarioPlan.Rows(0)("IDTarea") = TrabajoPlan.IDTarea
                            If TrabajoPlan.IDMntoOTPrev <> -1 Then dtOperarioPlan.Rows(0)("IDMntoOTPrev") = TrabajoPlan.IDMntoOTPrev
                            dtOperarioPlan.Rows(0)("IDOperario") = TrabajoPlan.IDOperario
                            dtOperarioPlan.Rows(0)("Fecha") = TrabajoPlan.Fecha
                            ' Hora is stored as text holding only the time of day.
                            dtOperarioPlan.Rows(0)("Hora") = Format(TrabajoPlan.Hora, "HH:mm:ss")
                            dtOperarioPlan.Rows(0)("Horas") = TrabajoPlan.Horas
                            busTrabajosPlanificados.Update(dtOperarioPlan)
                        End If
                    Else
                        Dim trbAdd As New ADDTrabajo(TrabajoPlan.IDTrabajoOpe, TrabajoPlan.IDTarea, TrabajoPlan.IDMntoOTPrev, TrabajoPlan.Fecha, TrabajoPlan.Hora, TrabajoPlan.Horas, TrabajoPlan.IDOperario)
                        ProcessServer.ExecuteTask(Of ADDTrabajo)(AddressOf OperarioPlan.AddTrabajoPlanificado, trbAdd, New ServiceProvider)
                    End If
                End If
            Next
        End If
    End Sub

End Class
