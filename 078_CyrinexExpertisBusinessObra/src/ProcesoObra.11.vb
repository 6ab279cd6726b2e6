' Propagates the hours recorded in a work document's control rows (dtModControl) into the
' job-operator, task and project-operator tables. It adds each row's current hours and backs out
' the hours originally recorded, so that totals stay consistent after edits and deletions. Each
' entry point first checks GetChanges on the document table, then walks the changed rows of the
' table itself; for tasks and operators it hands each row to a per-row task through
' ProcessServer.ExecuteTask. Target rows are loaded, adjusted in memory and saved with
' BusinessHelper.UpdateTable. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.Dal
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine
Imports System.Collections.Generic
Imports System.Linq
Imports System.Data

Partial Public Class ProcesoObra

    ''' <summary>
    ''' Adjusts ObraTrabajoOperario.HorasReal by the difference between current and original
    ''' HorasRealMod for each added, modified or deleted control row, trying up to three
    ''' progressively looser filters to find the job-operator row.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarTrabajoOperarioDesdeMODControl(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtTmp As DataTable
        dtTmp = doc.dtModControl.GetChanges
        If Not dtTmp Is Nothing AndAlso dtTmp.Rows.Count > 0 Then
            Dim drMCAdd As DataRow
            ' ModifiedOriginal picks rows in the Modified state. The rows come from dtModControl
            ' itself, so GetChanges above only decides whether there is anything to do.
            For Each drMCAdd In doc.dtModControl.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedOriginal)
                Dim ver As DataRowVersion = DataRowVersion.Current
                ' A deleted row only exposes its Original values, so every field read below goes
                ' through ver.
                If drMCAdd.RowState = DataRowState.Deleted Then ver = DataRowVersion.Original
                If Length(drMCAdd("IDTrabajo", ver)) > 0 AndAlso Length(drMCAdd("IDOficio", ver)) > 0 Then
                    'SI HAY UN TRABAJO ACTUALIZAMOS LAS TABLAS CORRESPONDIENTES
                    Dim HR As Double = 0
                    ' HR is the hours already counted for this row, and added rows start at 0.
                    ' Example: a row edited from 3 to 5 hours adds 5 - 3 = 2.
                    If drMCAdd.RowState = DataRowState.Modified Or drMCAdd.RowState = DataRowState.Deleted Then HR = drMCAdd("HorasRealMod", DataRowVersion.Original)

                    'Obtenemos la tabla del trabajo para actualizar las horas
                    Dim dtTrabajo As DataTable
                    Dim fltTrabajo As New Filter
                    fltTrabajo.Add(New NumberFilterItem("IDObra", drMCAdd("IDObra", ver)))
                    fltTrabajo.Add(New StringFilterItem("IDOficio", drMCAdd("IDOficio", ver)))
                    fltTrabajo.Add(New NumberFilterItem("IDTrabajo", drMCAdd("IDTrabajo", ver)))
                    ' The first attempt narrows the match by the row's operator when one is set.
                    If Length(drMCAdd("IDOperario", ver)) > 0 Then
                        fltTrabajo.Add(New StringFilterItem("IDOperario", drMCAdd("IDOperario", ver)))
                    End If
                    Dim dOTO As New ObraTrabajoOperario
                    dtTrabajo = dOTO.Filter(fltTrabajo)
                    If Not dtTrabajo Is Nothing AndAlso dtTrabajo.Rows.Count > 0 Then
                        dtTrabajo.Rows(0)("HorasReal") = dtTrabajo.Rows(0)("HorasReal") + drMCAdd("HorasRealMod", ver) - HR
                    Else
                        'Si no tenemos el trabajo es por que no hay operario asignado
                        fltTrabajo.Clear()
                        ' The second attempt drops the operator and matches on project, trade and
                        ' job only.
                        fltTrabajo.Add(New NumberFilterItem("IDObra", drMCAdd("IDObra", ver)))
                        fltTrabajo.Add(New StringFilterItem("IDOficio", drMCAdd("IDOficio", ver)))
                        fltTrabajo.Add(New NumberFilterItem("IDTrabajo", drMCAdd("IDTrabajo", ver)))
                        dtTrabajo = dOTO.Filter(fltTrabajo)
                        If Not dtTrabajo Is Nothing AndAlso dtTrabajo.Rows.Count > 0 Then
                            dtTrabajo.Rows(0)("HorasReal") = dtTrabajo.Rows(0)("HorasReal") + Nz(drMCAdd("HorasRealMod", ver), Nothing) - HR
                        Else
                            'Si tenemos operario sea el que sea
                            If Length(drMCAdd("IDOperario", ver)) > 0 Then
                                ' The third attempt keeps the operator but drops the trade.
                                fltTrabajo.Clear()
                                fltTrabajo.Add(New NumberFilterItem("IDObra", drMCAdd("IDObra", ver)))
                                fltTrabajo.Add(New StringFilterItem("IDOperario", drMCAdd("IDOperario", ver)))
                                fltTrabajo.Add(New NumberFilterItem("IDTrabajo", drMCAdd("IDTrabajo", ver)))
                                dtTrabajo = dOTO.Filter(fltTrabajo)
                                If Not dtTrabajo Is Nothing AndAlso dtTrabajo.Rows.Count > 0 Then
                                    dtTrabajo.Rows(0)("HorasReal") = dtTrabajo.Rows(0)("HorasReal") + drMCAdd("HorasRealMod", ver) - HR
                                End If
                            End If
                        End If
                    End If
                    ' For a deleted row the earlier adjustment read the Original hours on both
                    ' sides and so added 0, and this step removes them. Example: deleting a 3-hour
                    ' row gives +3 - 3 and then -3, a net -3.
                    If drMCAdd.RowState = DataRowState.Deleted And Not dtTrabajo Is Nothing AndAlso dtTrabajo.Rows.Count > 0 Then
                        dtTrabajo.Rows(0)("HorasReal") = dtTrabajo.Rows(0)("HorasReal") - HR
                    End If
                    ' Saves whatever the last filter returned; only its first row was changed.
                    BusinessHelper.UpdateTable(dtTrabajo)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs ActualizarTareas once per added or modified control row; deleted rows are not selected
    ''' here.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarHorasTareas(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtmodcontrolrv As DataTable
        Dim drTareas As DataRow()
        Dim drTarea As DataRow

        dtmodcontrolrv = doc.dtModControl.GetChanges
        If Not dtmodcontrolrv Is Nothing AndAlso dtmodcontrolrv.Rows.Count > 0 Then
            drTareas = doc.dtModControl.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
            For Each drTarea In drTareas
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ActualizarTareas, drTarea, services)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Keeps ObraTarea.HorasReal in step with one control row, and sets the task's real start date
    ''' from the row's FechaInicio when the task has none yet.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarTareas(ByVal data As DataRow, ByVal services As ServiceProvider)
        'se actualiza contra ObraTarea pasando el IDTarea
        If Length(data("IDTarea")) > 0 Then
            Dim dFecha As Date
            ' A null FechaInicio becomes Date.MinValue, which is then treated as no date and
            ' leaves FechaInicioReal untouched.
            dFecha = CDate(Nz(data("FechaInicio"), Date.MinValue))

            Dim dtTemp As DataTable = New ObraTarea().SelOnPrimaryKey(data("IDTarea"))
            If Not dtTemp Is Nothing AndAlso dtTemp.Rows.Count > 0 Then
                'Si no existe la fecha Incio Real insertamos la const
                If Length(dtTemp.Rows(0)("FechaInicioReal")) = 0 And dFecha <> Date.MinValue Then dtTemp.Rows(0)("FechaInicioReal") = dFecha

                Dim HR As Double = 0
                ' Original hours are subtracted so that saving an edited row again does not count
                ' its hours twice.
                If data.RowState = DataRowState.Modified Or data.RowState = DataRowState.Deleted Then HR = data("HorasRealMod", DataRowVersion.Original)

                ' A deleted row only removes what it had contributed.
                If data.RowState = DataRowState.Deleted Then                        'Si es Borrado me quito lo anterior                        
                    dtTemp.Rows(0)("HorasReal") = dtTemp.Rows(0)("HorasReal") - HR
                ElseIf data.RowState = DataRowState.Modified AndAlso Nz(data("IDTarea"), -1) <> Nz(data("IDTarea", DataRowVersion.Original), -1) Then
                    ' The row moved to another task (a null IDTarea compares as -1 on either
                    ' side). The old task loses the original hours and is saved at once, while the
                    ' new task gets the full current hours. Example: moving 3 hours on task 10 to
                    ' 5 hours on task 12 gives task 10 -3 and task 12 +5.
                    If Length(data("IDTarea", DataRowVersion.Original)) > 0 Then
                        'Si es Modificado y ha cambiado el IdTarea primero tendremos que restarle a la tarea anterior
                        'Obtenemos la tabla de la tarea anterior
                        Dim dtSusT As DataTable = New ObraTarea().SelOnPrimaryKey(data("IDTarea", DataRowVersion.Original))
                        If Not dtSusT Is Nothing AndAlso dtSusT.Rows.Count > 0 Then
                            dtSusT.Rows(0)("HorasReal") = dtSusT.Rows(0)("HorasReal") - HR
                            BusinessHelper.UpdateTable(dtSusT)
                        End If
                    End If
                    dtTemp.Rows(0)("HorasReal") = dtTemp.Rows(0)("HorasReal") + data("HorasRealMod")
                Else                        'Le sumamos a las horas reales las recien modificaditas menos las que hubiese antes                        
                    ' When the task is unchanged, current minus original is added; for example 5
                    ' and 3 add 2, and an added row has HR = 0.
                    dtTemp.Rows(0)("HorasReal") = dtTemp.Rows(0)("HorasReal") + data("HorasRealMod") - HR
                End If

                'Actualizamos los datos de la tarea 
                BusinessHelper.UpdateTable(dtTemp)

            End If
        End If

    End Sub

#Region "Actualizar Horas Recursos"

    ''' <summary>
    ''' Runs ActualizarRecursos once per added or modified control row, selecting rows the same way
    ''' as ActualizarHorasTareas.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarHorasOperario(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtmodcontrolrv As DataTable
        Dim drTareas As DataRow()
        Dim drOperario As DataRow

        dtmodcontrolrv = doc.dtModControl.GetChanges
        If Not dtmodcontrolrv Is Nothing AndAlso dtmodcontrolrv.Rows.Count > 0 Then
            drTareas = doc.dtModControl.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
            For Each drOperario In drTareas
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf ActualizarRecursos, drOperario, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Keeps the project's operator resource (ObraOperario, matched on IDObra and IDOperario) in
    ''' step with one control row. Rows without an operator are ignored.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarRecursos(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDOperario")) > 0 Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDObra", data("IDObra")))
            f.Add(New StringFilterItem("IDOperario", data("IDOperario")))
            Dim dt As DataTable = New ObraOperario().Filter(f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim HR As Double = 0
                ' Unlike the task update, a null original value counts as 0 here.
                If data.RowState = DataRowState.Modified Or data.RowState = DataRowState.Deleted Then HR = Nz(data("HorasRealMod", DataRowVersion.Original), 0)
                If data.RowState = DataRowState.Deleted Then
                    dt.Rows(0)("HorasReal") = dt.Rows(0)("HorasReal") - HR
                Else
                    dt.Rows(0)("HorasReal") = dt.Rows(0)("HorasReal") + Nz(data("HorasRealMod"), Nothing) - HR
                End If
            Else
                ' When the operator has no resource on the project yet, one is created through
                ' ObraOperario.ADDRecurso. It starts with the row's current hours, since there are
                ' no original hours to back out.
                Dim d As New ObraOperario.DatosADDRecurso(data("IDObra"), data("IDOperario"))
                dt = ProcessServer.ExecuteTask(Of ObraOperario.DatosADDRecurso, DataTable)(AddressOf ObraOperario.ADDRecurso, d, services)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    dt.Rows(0)("HorasReal") = data("HorasRealMod")
                End If
            End If
            ' Saves either the adjusted existing resource or the newly created one.
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Carries a row and an enumottfClaseVencimiento value as one task argument. Entidad is not set
    ''' by the constructor and keeps the enum's default until assigned.
    ''' </summary>
    Public Class datosActualizacionFacturable
        Public dr As DataRow
        Public Entidad As enumottfClaseVencimiento

        Public Sub New(ByVal dr As DataRow)
            Me.dr = dr
        End Sub
    End Class

    ''' <summary>
    ''' Bundles the document with an Integer-to-Integer dictionary so both travel as a single task
    ''' argument.
    ''' </summary>
    Public Class dataActualizarMedicionEnTrabajo
        Public doc As DocumentoObra
        Public IDTrabajo As Dictionary(Of Integer, Integer)

        Public Sub New(ByVal doc As DocumentoObra, ByVal IDTrabajo As Dictionary(Of Integer, Integer))
            Me.doc = doc
            Me.IDTrabajo = IDTrabajo
        End Sub
    End Class

    Public Class ActualizarImporteReal
        Public doc As DocumentoObra
        Public Row As DataRow
        Public Deleted As Boolean

        ''' <summary>
        ''' Deleted defaults to False, so a caller passes True only to mark the row as being
        ''' removed.
        ''' </summary>
        Public Sub New(ByVal doc As DocumentoObra, ByVal Row As DataRow, Optional ByVal Deleted As Boolean = False)
            Me.doc = doc
            Me.Row = Row
            Me.Deleted = Deleted
        End Sub
    End Class

End Class
