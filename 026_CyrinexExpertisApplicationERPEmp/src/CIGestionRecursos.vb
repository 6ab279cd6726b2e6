' Shows the activities assigned to one resource in a Janus schedule and lets the user add, edit or
' delete them from a context menu. On load, the schedule is bound to its columns and set to the
' work-week view; if parameters were passed, the resource picker is filled and the query runs.
' Each query run raises QueryExecuting, which either filters the calendar view by the chosen
' resource or cancels the run and clears the form. Clicking or right-clicking an appointment
' stores its row in DrRecurso, which the quick-info panel, double-click, edit and delete handlers
' read. The button bar, menu commands and month calendar all pass through BtnBarOptions_ItemClick,
' which keeps the schedule view, item colours and menu checks in step; Option Compare Text makes
' the Select Case key and panel-name matches case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Public Class CIGestionRecursos
    Inherits CIMntoBase

#Region " Enumerators & Constants "
    ''' <summary>
    ''' Passed to frmAltaRecurso so the same dialog either creates a new activity (Alta) or edits an
    ''' existing row (Modif).
    ''' </summary>
    Public Enum EnumModo
        Alta
        Modif
    End Enum
#End Region

#Region " Propiedades "
    ''' <summary>
    ''' Row of the appointment last clicked or right-clicked, set by SchdTareas_Click and
    ''' CTxtCalendario_Popup; it keeps its value across a re-query until another appointment is
    ''' picked.
    ''' </summary>
    Protected DrRecurso As DataRowView
    ''' <summary>
    ''' Result of the last successful query and the schedule's data source; set to Nothing when the
    ''' form is cleared.
    ''' </summary>
    Protected DtDatos As DataTable

#End Region
    ''' <summary>
    ''' Maps the schedule onto the query's columns (start, end, caption, description) and opens it
    ''' on today's date.
    ''' </summary>
    Protected Overridable Sub LoadFormOptions()
        SchdTareas.Date = Today.Date
        SchdTareas.StartTimeMember = "FechaCalendario"
        SchdTareas.EndTimeMember = "FechaCalendarioFin"
        SchdTareas.TextMember = "TextMember"
        SchdTareas.DescriptionMember = "Texto"

        ' Raising the click runs BtnBarOptions_ItemClick, which sets the work-week view, the red
        ' highlight and the menu checks; assigning SelectedItem then marks the item as selected in
        ' the bar.
        BtnBarOptions.Groups(0).Items("PorSemanaLab").InvokeOnClick()
        BtnBarOptions.SelectedItem = BtnBarOptions.Groups(0).Items("PorSemanaLab")
        UIPnlPrincipal.SelectedPanel = uiPanelOpciones
        OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.True
        InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Params is expected to be a Hashtable carrying an IDRecurso key; the resource is placed in
    ''' the picker before Execute so that QueryExecuting finds a value and does not cancel.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        If IsNothing(Me.Params) = False Then
            Dim obj As Hashtable = Params
            Me.AdvRecurso.Value = obj("IDRecurso")
            Execute()
        End If
    End Sub

    ''' <summary>
    ''' Adds an equality filter on the chosen resource to the filter the base form is building, then
    ''' loads vFrmCalendarioRecurso with that filter and binds the result to the schedule. The quick
    ''' info is cleared because the appointment it showed may not be in the new data.
    ''' </summary>
    Protected Overridable Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDRecurso", FilterOperator.Equal, Me.AdvRecurso.Value, FilterType.String)
        DtDatos = New BE.DataEngine().Filter("vFrmCalendarioRecurso", e.Filter.InnerFilter, Nothing, Nothing, False, False)
        BindEditEvents(DtDatos)

        SchdTareas.DataSource = DtDatos
        SchdTareas.Refresh()
        LimpiarQuickInfo()
    End Sub
    ''' <summary>
    ''' Drops the data table and unbinds the schedule so no appointments remain visible.
    ''' </summary>
    Protected Overridable Sub LimpiarDataGrid()
        DtDatos = Nothing
        SchdTareas.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Fills the quick-info boxes from DrRecurso; concatenating String.Empty turns a DBNull field
    ''' into an empty string, because VB string concatenation treats DBNull as empty.
    ''' </summary>
    Protected Overridable Sub CargarQuickInfo()
        Me.TxtTipoActividad.Text = DrRecurso("DescTipoActividad") & String.Empty
        Me.TxtSituacionActividad.Text = DrRecurso("DescSituacionActividad") & String.Empty
        Me.TxtFecha.Text = DrRecurso("Fecha")
        Me.TxtOperario.Text = DrRecurso("DescOperario") & String.Empty
        Me.TxtEmpresa.Text = DrRecurso("DescEmpresa") & String.Empty
        Me.TxtRecurso.Text = DrRecurso("DescRecurso") & String.Empty
        Me.TxtTexto.Text = DrRecurso("Texto") & String.Empty
    End Sub

    Protected Overridable Sub LimpiarQuickInfo()
        Me.TxtTipoActividad.Text = String.Empty
        Me.TxtSituacionActividad.Text = String.Empty
        Me.TxtFecha.Text = String.Empty
        Me.TxtOperario.Text = String.Empty
        Me.TxtEmpresa.Text = String.Empty
        Me.TxtRecurso.Text = String.Empty
        Me.TxtTexto.Text = String.Empty
    End Sub

#Region " Eventos del Formulario "
    ''' <summary>
    ''' Options are loaded before parameters so that the view and column mappings are in place
    ''' before LoadParams triggers the first query.
    ''' </summary>
    Protected Overridable Sub CIGestionRecursos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormOptions()
        LoadParams()
    End Sub

    Protected Overridable Sub CIGestionRecursos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' A resource must be chosen before any data is loaded; a value with zero length counts as
        ' no resource.
        If [Global].Length(AdvRecurso.Value) > 0 OrElse [Global].Length(AdvRecurso.Value) > 0 Then
            AplicarFiltros(e)
        Else
            ExpertisApp.GenerateMessage("Es necesario filtrar por un Recurso.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Error, vbNewLine)
            LimpiarDataGrid()
            LimpiarQuickInfo()
            ' Cancelling stops the base form from running its own query once the form has been
            ' cleared.
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' Resets both the value and the displayed text of the picker, so a later Validated event or
    ''' query run sees no resource.
    ''' </summary>
    Protected Overridable Sub CIGestionRecursos_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        AdvRecurso.Value = Nothing
        AdvRecurso.Text = String.Empty
        LimpiarDataGrid()
        LimpiarQuickInfo()
    End Sub
#End Region

#Region " Eventos de SchdTareas "

    ''' <summary>
    ''' Blocks creating appointments directly in the schedule; new activities are added only through
    ''' the AltaRecurso command, which opens frmAltaRecurso.
    ''' </summary>
    Protected Overridable Sub SchdTareas_AddingAppointment(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AddAppointmentEventArgs) Handles SchdTareas.AddingAppointment
        e.Cancel = True

    End Sub

    ''' <summary>
    ''' Uses DrRecurso rather than the event's appointment, so it depends on SchdTareas_Click having
    ''' stored the row first; it opens the MNTOACT form filtered on that row's IDActividad.
    ''' </summary>
    Protected Overridable Sub SchdTareas_AppointmentDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles SchdTareas.AppointmentDoubleClick
        If Not DrRecurso.Row Is Nothing Then
            ExpertisApp.OpenForm("MNTOACT", New FilterItem("IDActividad", FilterOperator.Equal, DrRecurso.Row("IDActividad")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Colours each appointment as it is read. The Color column holds a Win32 colour integer in BGR
    ''' order, so 255 becomes red; an empty value falls back to LightBlue.
    ''' </summary>
    Protected Overridable Sub SchdTareas_AppointmentRead(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles SchdTareas.AppointmentRead
        If Not e.Appointment.DataRow Is Nothing Then
            Dim Colores As Color
            If [Global].Length(e.Appointment.DataRow("Color")) > 0 Then
                Colores = System.Drawing.ColorTranslator.FromWin32(CInt(e.Appointment.DataRow("Color")))
            Else
                Colores = Color.LightBlue
            End If
            e.Appointment.FormatStyle.BackColor = Colores
        End If
    End Sub

    ''' <summary>
    ''' With several appointments selected, only the first one is stored and shown; with none
    ''' selected, the quick info is cleared.
    ''' </summary>
    Protected Overridable Sub SchdTareas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchdTareas.Click
        Dim accDragDrop As Janus.Windows.Schedule.ScheduleSelectedAppointments = SchdTareas.SelectedAppointments
        If Not accDragDrop Is Nothing AndAlso accDragDrop.Count > 0 Then
            DrRecurso = accDragDrop(0).DataRow
            CargarQuickInfo()
        Else
            LimpiarQuickInfo()
        End If

    End Sub
#End Region

#Region " Eventos de CldMesTarea "
    ''' <summary>
    ''' Picks the view from the number of days selected in the month calendar: 1–4 gives the day
    ''' view, 5 the work week (for example Monday to Friday), 7 the week and 8 or more the month. A
    ''' count of 6 leaves the view unchanged.
    ''' </summary>
    Protected Overridable Sub CldMesTarea_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CldMesTarea.SelectionChanged
        Dim LongitudDatos As Integer = CldMesTarea.SelectedDates.Length
        If LongitudDatos < 5 Then
            BtnBarOptions.Groups(0).Items("PorDia").InvokeOnClick()

        ElseIf LongitudDatos = 5 Then
            BtnBarOptions.Groups(0).Items("PorSemanaLab").InvokeOnClick()

        ElseIf LongitudDatos = 7 Then
            BtnBarOptions.Groups(0).Items("PorSemana").InvokeOnClick()

        ElseIf LongitudDatos > 7 Then
            BtnBarOptions.Groups(0).Items("PorMes").InvokeOnClick()
        End If
    End Sub
#End Region

#Region " Eventos de CTxtCalendario "
    ''' <summary>
    ''' Before the menu opens, DrRecurso is set to the single selected appointment so that the edit
    ''' and delete commands act on it. Both commands are enabled only when exactly one appointment
    ''' is selected and its row has an IDRecurso.
    ''' </summary>
    Protected Overridable Sub CTxtCalendario_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxCalendario.Popup
        If SchdTareas.SelectedAppointments.Count = 1 Then
            DrRecurso = SchdTareas.SelectedAppointments(0).DataRow
            If [Global].Length(DrRecurso.Row("IDRecurso")) > 0 Then
                ModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.True
                BorrarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                ModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
                BorrarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
        Else
            ModificarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
            BorrarRecurso.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If


    End Sub
#End Region

#Region " Eventos Context Menu "

    ''' <summary>
    ''' Creating an activity requires a resource in the picker. The selected day's start is passed
    ''' as both the date and the hour, and it is skipped when no day is selected (MinValue). The
    ''' query reruns only when the dialog returns OK.
    ''' </summary>
    Protected Overridable Sub AltaRecurso_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AltaRecurso.Click
        If [Global].Length(AdvRecurso.Value) > 0 Then
            Dim frm As New frmAltaRecurso
            frm.Modo = EnumModo.Alta
            frm.Recurso = AdvRecurso.Value
            If [Global].Length(SchdTareas.SelectedDays.Start) > 0 AndAlso SchdTareas.SelectedDays.Start <> Date.MinValue Then
                frm.Fecha = SchdTareas.SelectedDays.Start
                frm.Hora = SchdTareas.SelectedDays.Start
            End If
            If frm.ShowDialog = DialogResult.OK Then
                Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Antes de poder dar de Alta debe filtrar por Recurso la consulta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Hands the whole selected row to the dialog in edit mode; the data reloads only when the
    ''' dialog returns OK.
    ''' </summary>
    Protected Overridable Sub ModificarRecurso_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ModificarRecurso.Click
        If Not DrRecurso.Row Is Nothing Then
            Dim frm As New frmAltaRecurso
            frm.Modo = EnumModo.Modif
            frm.DatosRecurso = DrRecurso.Row
            If frm.ShowDialog = DialogResult.OK Then
                Execute()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the user confirms, the resource-activity row is loaded by IDActividadRecurso and the
    ''' activity row by IDActividad. They are deleted in that order, and the query then reruns so
    ''' the schedule drops the appointment.
    ''' </summary>
    Protected Overridable Sub BorrarRecurso_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles BorrarRecurso.Click
        If Not DrRecurso.Row Is Nothing Then
            If ExpertisApp.GenerateMessage("¿Desea borrar la solicitud seleccionada?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim BEEmpresaRecursoActividad As New EmpresaRecursoActividad
                Dim BEEmpresaActividad As New EmpresaActividad
                Dim DtDelActividad As DataTable
                Dim DtDelRecurso As DataTable
                DtDelRecurso = BEEmpresaRecursoActividad.SelOnPrimaryKey(DrRecurso.Row("IDActividadRecurso"))
                DtDelActividad = BEEmpresaActividad.SelOnPrimaryKey(DrRecurso.Row("IDActividad"))
                BEEmpresaRecursoActividad.Delete(DtDelRecurso)
                BEEmpresaActividad.Delete(DtDelActividad)

                Execute()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the task panel and keeps the two panel menu checks mutually exclusive.
    ''' </summary>
    Protected Overridable Sub InformacionRapida_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles InformacionRapida.Click
        Me.UIPnlPrincipal.SelectedPanel = UIPnlTareas
        OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.False
        InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    ''' <summary>
    ''' Shows the options panel, the inverse of InformacionRapida_Click.
    ''' </summary>
    Protected Overridable Sub OpcionesCalendario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles OpcionesCalendario.Click
        Me.UIPnlPrincipal.SelectedPanel = uiPanelOpciones
        OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.True
        InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Each Ver command raises the matching button-bar item, which sets the view and highlight; the
    ''' checks set afterwards are the same ones BtnBarOptions_ItemClick sets.
    ''' </summary>
    Protected Overridable Sub VerDia_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerDia.Click
        BtnBarOptions.Groups(0).Items("PorDia").InvokeOnClick()
        VerDia.Checked = Janus.Windows.UI.InheritableBoolean.True
        VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Protected Overridable Sub VerSemanaLaboral_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerSemanaLaboral.Click
        BtnBarOptions.Groups(0).Items("PorSemanaLab").InvokeOnClick()
        VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.True
        VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Protected Overridable Sub VerSemana_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerSemana.Click
        BtnBarOptions.Groups(0).Items("PorSemana").InvokeOnClick()
        VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.True
        VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Protected Overridable Sub VerMes_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerMes.Click
        BtnBarOptions.Groups(0).Items("PorMes").InvokeOnClick()
        VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerMes.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

#End Region

#Region " Eventos del Panel Opciones "
    ''' <summary>
    ''' Moves the schedule only when a date has been chosen; CDate converts the calendar value.
    ''' </summary>
    Protected Overridable Sub BtnIrAFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIrAFecha.Click
        If [Global].Length(ClbIrAFecha.Value) > 0 Then
            SchdTareas.Date = CDate(ClbIrAFecha.Value)
        End If
    End Sub

    ''' <summary>
    ''' Central view switch used by the button bar, the menu commands and the month calendar. It
    ''' sets the schedule view, colours the chosen item red and the other three black, marks it
    ''' selected and checks only the matching menu entry. Unknown keys change nothing.
    ''' </summary>
    Protected Overridable Sub BtnBarOptions_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ButtonBar.ItemEventArgs) Handles BtnBarOptions.ItemClick
        Select Case e.Item.Key
            Case "PorDia"
                Me.SchdTareas.View = Janus.Windows.Schedule.ScheduleView.Day
                e.Item.StateStyles.FormatStyle.ForeColor = Color.Red
                BtnBarOptions.SelectedItem = e.Item
                Me.BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Color.Black
                Me.BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Color.Black
                Me.BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Color.Black

                VerDia.Checked = Janus.Windows.UI.InheritableBoolean.True
                VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

            Case "PorSemana"
                Me.SchdTareas.View = Janus.Windows.Schedule.ScheduleView.Week
                e.Item.StateStyles.FormatStyle.ForeColor = Color.Red
                BtnBarOptions.SelectedItem = e.Item
                Me.BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Color.Black
                Me.BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Color.Black
                Me.BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Color.Black

                VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.True
                VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

            Case "PorSemanaLab"
                Me.SchdTareas.View = Janus.Windows.Schedule.ScheduleView.WorkWeek
                e.Item.StateStyles.FormatStyle.ForeColor = Color.Red
                BtnBarOptions.SelectedItem = e.Item
                Me.BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Color.Black
                Me.BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Color.Black
                Me.BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Color.Black

                VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.True
                VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

            Case "PorMes"
                Me.SchdTareas.View = Janus.Windows.Schedule.ScheduleView.Month
                e.Item.StateStyles.FormatStyle.ForeColor = Color.Red
                BtnBarOptions.SelectedItem = e.Item
                Me.BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Color.Black
                Me.BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Color.Black
                Me.BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Color.Black

                VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerMes.Checked = Janus.Windows.UI.InheritableBoolean.True
        End Select
    End Sub
#End Region

#Region " Eventos de PnlCalendario "
    ''' <summary>
    ''' Keeps the two panel menu checks in line with the docked panel the user selects. Because
    ''' comparison is by text, a panel named uiPanelOpciones still matches the first case.
    ''' </summary>
    Protected Overridable Sub UIPnlCalendario_GroupSelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.GroupSelectedPanelChangedEventArgs) Handles UIPnlCalendario.GroupSelectedPanelChanged
        Select Case e.SelectedPanel.Name
            Case "UIPanelOpciones"
                OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.True
                InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.False
            Case "UIPnlTareas"
                OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.False
                InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.True
        End Select
    End Sub

#End Region

#Region " Eventos AdvSearch "
    ''' <summary>
    ''' Leaving the picker with a resource entered reruns the query at once; an empty value leaves
    ''' the current data as it is.
    ''' </summary>
    Protected Overridable Sub AdvRecurso_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvRecurso.Validated
        If [Global].Length(AdvRecurso.Value) > 0 Then
            Execute()
        End If
    End Sub
#End Region

End Class
