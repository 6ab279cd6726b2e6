' Shows activity rows from the vFrmCalendarioVendedor view in a Janus schedule control, filtered
' by a single date or by a date range. Every Execute call raises QueryExecuting, which either
' builds the date filter in AplicarFiltros or cancels the query with a warning when the date box
' is empty. A range picked in the month calendar is held in MFechaDesde/MFechaHasta and used by
' only the next query, which then clears it. Clicking an appointment stores its row in
' DrVendedorActividad, and the quick-info panel, the context menu and the open-form commands read
' that row. The view buttons, menu commands and button bar are kept in step through
' BtnBarOptions_ItemClick, and Option Compare Text makes the Select Case key matching below
' case-insensitive.
Option Compare Text
Imports System.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Comercial
Public Class CICalendarioCitasVendedor
    Inherits CIMntoBase

    ''' <summary>
    ''' Row of the most recently selected appointment, set only by SchdTareas_Click and
    ''' CTxtCalendario_Popup, and read by CargarQuickInfo, the double-click handler and
    ''' VerVendedor_Click.
    ''' </summary>
    Protected DrVendedorActividad As DataRowView
    ''' <summary>
    ''' Table returned by the last query and bound as the schedule's data source; LimpiarDataGrid
    ''' sets it to Nothing.
    ''' </summary>
    Protected DtDatos As DataTable
    ''' <summary>
    ''' Pending range bounds set by CldMesTarea_SelectionChanged; AplicarFiltros uses them once and
    ''' resets both to Nothing, so later queries fall back to the single date in ClbFechaCita.
    ''' </summary>
    Private MFechaDesde As Date
    Private MFechaHasta As Date

#Region " Código generado por el Diseñador de Windows Forms "

#End Region

#Region "FormOptions Frame methods"
    ''' <summary>
    ''' Maps the schedule to the start, end, description and text columns, selects day view, and
    ''' then runs the first query for today's date.
    ''' </summary>
    Private Sub LoadFormOptions()
        ClbFechaCita.Value = Today.Date
        SchdTareas.Date = Today.Date
        SchdTareas.StartTimeMember = "FechaCalendario"
        SchdTareas.EndTimeMember = "FechaCalendarioFin"
        SchdTareas.DescriptionMember = "DescTipoActividad; DescSituacionActividad"
        SchdTareas.TextMember = "DescTipoActividad"
        ' Raising the item's click runs BtnBarOptions_ItemClick, so the view, button colours and
        ' menu checks are all set by that one routine.
        BtnBarOptions.Groups(0).Items("PorDia").InvokeOnClick()
        BtnBarOptions.SelectedItem = BtnBarOptions.Groups(0).Items("PorDia")

        ' Execute raises QueryExecuting; ClbFechaCita already holds today, so the first load
        ' filters on today.
        Me.Execute()
    End Sub

#End Region

    ''' <summary>
    ''' Adds the Outlook sync entry to the form's action list with the recycle icon, pointing at
    ''' AccionSincronizarOutlook.
    ''' </summary>
    Private Sub LoadToolbarActions()

        Me.FormActions.Add("Sincronizar con Outlook", AddressOf AccionSincronizarOutlook, ExpertisApp.GetIcon("recycle.ico"))

    End Sub

    Private Sub AccionSincronizarOutlook()

        Cyrinex.Expertis.Application.ERP.GlobalActionsOffice.ActionSincronizarCuentas.SincronizarCuentasOperario()

    End Sub

    ''' <summary>
    ''' Builds the date filter, runs the query and rebinds the schedule; it is called only from
    ''' QueryExecuting, after a date has been checked. Both bounds must be non-empty and not the
    ''' Date default before the range is used. For example, a five-day selection from the 3rd to the
    ''' 7th gives Fecha &gt;= 3rd and Fecha &lt;= 7th. After that, a plain date change filters on
    ''' that one day.
    ''' </summary>
    Protected Overridable Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        If Length(MFechaDesde) > 0 AndAlso MFechaDesde <> Nothing _
            AndAlso Length(MFechaHasta) > 0 AndAlso MFechaHasta <> Nothing Then

            e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, MFechaDesde)
            e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, MFechaHasta)
            ' Clearing here makes the range single-use, so the next Execute without a new calendar
            ' selection goes to the Else branch.
            Me.MFechaDesde = Nothing
            Me.MFechaHasta = Nothing
        Else

            ' Single-day filter on the date box value, compared as a date.
            e.Filter.Add("Fecha", FilterOperator.Equal, ClbFechaCita.Value, FilterType.Date)
        End If

        ' Fetches the rows directly from vFrmCalendarioVendedor with the filter built above. The
        ' new table then gets the edit events, and it replaces the previous data source.
        Me.DtDatos = (New DataEngine).Filter("vFrmCalendarioVendedor", e.Filter.InnerFilter)
        Me.BindEditEvents(Me.DtDatos)
        Me.SchdTareas.DataSource = Me.DtDatos
        Me.SchdTareas.Refresh()
        ' Moves the schedule back to the date box after rebinding. The quick info is cleared
        ' because the row it showed may not be in the new data.
        Me.SchdTareas.Date = CDate(ClbFechaCita.Value)
        Me.LimpiarQuickInfo()

    End Sub

    ''' <summary>
    ''' Unbinds the schedule so no appointments stay visible when a query is cancelled or the filter
    ''' is cleared.
    ''' </summary>
    Private Sub LimpiarDataGrid()
        Me.DtDatos = Nothing
        Me.SchdTareas.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' Copies fields of the current row into the quick-info text boxes. Concatenating String.Empty
    ''' turns a DBNull column into empty text; Fecha is assigned without it.
    ''' </summary>
    Protected Overridable Sub CargarQuickInfo()

        TxtTipoActividad.Text = DrVendedorActividad.Item("DescTipoActividad") & String.Empty
        TxtSituacionActividad.Text = DrVendedorActividad.Item("DescSituacionActividad") & String.Empty
        TxtFecha.Text = DrVendedorActividad.Item("Fecha")
        TxtOperario.Text = DrVendedorActividad.Item("DescOperario") & String.Empty
        TxtEmpresa.Text = DrVendedorActividad.Item("DescEmpresa") & String.Empty
        TxtProducto.Text = DrVendedorActividad.Item("DescProducto") & String.Empty
        TxtCampaña.Text = DrVendedorActividad.Item("DescCampaña") & String.Empty

    End Sub


    ''' <summary>
    ''' Empties every quick-info box; it is used after each query, on cancel, on filter clear and
    ''' when a click selects nothing.
    ''' </summary>
    Protected Overridable Sub LimpiarQuickInfo()
        Me.TxtTipoActividad.Text = String.Empty
        Me.TxtSituacionActividad.Text = String.Empty
        Me.TxtFecha.Text = String.Empty
        Me.TxtOperario.Text = String.Empty
        Me.TxtEmpresa.Text = String.Empty
        Me.TxtProducto.Text = String.Empty
        Me.TxtCampaña.Text = String.Empty

    End Sub

    ''' <summary>
    ''' The toolbar action is registered before LoadFormOptions, which ends by running the first
    ''' query.
    ''' </summary>
    Private Sub CICalendarioTareas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadFormOptions()
    End Sub

    ''' <summary>
    ''' Guard for every query: with a date, AplicarFiltros filters and binds. Without one, the user
    ''' is warned, the schedule and quick info are emptied, and e.Cancel stops the query.
    ''' </summary>
    Private Sub CICalendarioTareas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        If Length(ClbFechaCita.Value) > 0 Then
            Me.AplicarFiltros(e)

        Else
            ExpertisApp.GenerateMessage("Es necesario filtrar por la fecha de la cita." & _
                                      vbNewLine & "Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.LimpiarDataGrid()
            Me.LimpiarQuickInfo()
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Empties the date box, so every later query is cancelled by the guard above until a date is
    ''' chosen again.
    ''' </summary>
    Private Sub CICalendarioVendedor_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        ClbFechaCita.Value = Nothing
        ClbFechaCita.Text = String.Empty
        Me.LimpiarDataGrid()
        Me.LimpiarQuickInfo()

    End Sub

    ''' <summary>
    ''' Cancels direct creation of appointments in the schedule; new appointments are entered
    ''' through AltaCita_Click instead.
    ''' </summary>
    Private Sub SchdTareas_AddingAppointment(ByVal sender As System.Object, ByVal e As Janus.Windows.Schedule.AddAppointmentEventArgs) Handles SchdTareas.AddingAppointment
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Opens the MNTOACT form filtered on the IDActividad of the row stored by the last click or
    ''' context-menu popup.
    ''' </summary>
    Private Sub SchdTareas_AppointmentDoubleClick(ByVal sender As System.Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles SchdTareas.AppointmentDoubleClick
        If Me.DrVendedorActividad.Row IsNot Nothing Then
            ExpertisApp.OpenForm("MNTOACT", New FilterItem("IDActividad", FilterOperator.Equal, CInt(Me.DrVendedorActividad.Row.Item("IDActividad")), FilterType.String))
        End If
    End Sub

    ''' <summary>
    ''' Colours each appointment as it is read. A non-empty Color column is treated as a Win32
    ''' colour integer and converted with ColorTranslator.FromWin32; an empty one gives LightBlue.
    ''' </summary>
    Private Sub SchdTareas_AppointmentRead(ByVal sender As System.Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles SchdTareas.AppointmentRead
        Dim TxtColor As System.Drawing.Color
        If Not e.Appointment.DataRow Is Nothing Then
            If Length(e.Appointment.DataRow("Color")) > 0 Then
                TxtColor = Drawing.ColorTranslator.FromWin32(CInt(e.Appointment.DataRow("Color")))
            Else
                TxtColor = Drawing.Color.LightBlue
            End If
            e.Appointment.FormatStyle.BackColor = TxtColor
        End If
    End Sub

    ''' <summary>
    ''' The first selected appointment becomes the current row and fills the quick info; with no
    ''' selection the panel is cleared.
    ''' </summary>
    Private Sub SchdTareas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchdTareas.Click
        Dim ObjSchdActividad As Janus.Windows.Schedule.ScheduleSelectedAppointments = SchdTareas.SelectedAppointments
        If Not ObjSchdActividad Is Nothing AndAlso ObjSchdActividad.Count > 0 Then
            Me.DrVendedorActividad = CType(ObjSchdActividad(0).DataRow, DataRowView)
            CargarQuickInfo()
        Else
            LimpiarQuickInfo()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the date box on the first day selected in the schedule.
    ''' </summary>
    Private Sub SchdTareas_SelectedDaysChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchdTareas.SelectedDaysChanged
        ClbFechaCita.Value = SchdTareas.SelectedDays.Start
    End Sub

    ''' <summary>
    ''' The number of dates selected in the month calendar picks the view and the range. Fewer than
    ''' 5 gives day view with no range. Exactly 5 gives work week, 7 gives week, and more than 7
    ''' gives month, each using the first to the last date; seven dates from the 1st to the 7th give
    ''' the 1st to the 7th. A count of 6 matches no case, so the view and any pending range stay
    ''' unchanged.
    ''' </summary>
    Private Sub CldMesTarea_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CldMesTarea.SelectionChanged
        Select Case CldMesTarea.SelectedDates.Length
            Case Is < 5
                BtnBarOptions.Groups(0).Items("PorDia").InvokeOnClick()
                MFechaDesde = Nothing
                MFechaHasta = Nothing


            Case 5
                BtnBarOptions.Groups(0).Items("PorSemanaLab").InvokeOnClick()
                MFechaDesde = CldMesTarea.SelectedDates(0).Date
                MFechaHasta = CldMesTarea.SelectedDates(CldMesTarea.SelectedDates.Length - 1).Date

            Case 7

                BtnBarOptions.Groups(0).Items("PorSemana").InvokeOnClick()
                MFechaDesde = CldMesTarea.SelectedDates(0).Date
                MFechaHasta = CldMesTarea.SelectedDates(CldMesTarea.SelectedDates.Length - 1).Date

            Case Is > 7

                BtnBarOptions.Groups(0).Items("PorMes").InvokeOnClick()
                MFechaDesde = CldMesTarea.SelectedDates(0).Date
                MFechaHasta = CldMesTarea.SelectedDates(CldMesTarea.SelectedDates.Length - 1).Date

        End Select

        ' After the view change the date box takes the schedule's first selected day, and Execute
        ' then uses the range set above.
        ClbFechaCita.Value = SchdTareas.SelectedDays.Start
        Me.Execute()

    End Sub

    ''' <summary>
    ''' Before the context menu shows, the current row is updated only when exactly one appointment
    ''' is selected. VerVendedor is enabled only if that row has a non-empty IDOperario.
    ''' </summary>
    Private Sub CTxtCalendario_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxCalendario.Popup
        If Me.SchdTareas.SelectedAppointments.Count = 1 Then
            Me.DrVendedorActividad = DirectCast(SchdTareas.SelectedAppointments.Item(0).DataRow, DataRowView)
            If Length(Me.DrVendedorActividad.Row.Item("IDOperario")) > 0 Then
                Me.VerVendedor.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                Me.VerVendedor.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
        Else
            Me.VerVendedor.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' New appointments need a date in the box; that date and the schedule's selection start are
    ''' passed to the dialog, and the calendar is re-queried only when the dialog returns OK.
    ''' </summary>
    Private Sub AltaCita_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AltaCita.Click
        If Length(ClbFechaCita.Value) > 0 Then
            Dim FrmCita As New frmAltaCita
            FrmCita.Fecha = CDate(ClbFechaCita.Value)
            If Length(SchdTareas.SelectedDays.Start) > 0 AndAlso SchdTareas.SelectedDays.Start <> Nothing Then
                FrmCita.Hora = SchdTareas.SelectedDays.Start
            End If
            If FrmCita.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("Antes de poder dar de alta debe filtrar por fecha la consulta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the VENDEDOR form filtered numerically on the current row's IDOperario, only when that
    ''' value is non-empty.
    ''' </summary>
    Private Sub VerVendedor_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerVendedor.Click
        If Me.DrVendedorActividad.Row IsNot Nothing Then
            If Length(Me.DrVendedorActividad.Row.Item("IDOperario")) > 0 Then
                ExpertisApp.OpenForm("VENDEDOR", New FilterItem("IDOperario", FilterOperator.Equal, Me.DrVendedorActividad.Row.Item("IDOperario"), FilterType.Numeric))
            End If
        End If
    End Sub

    ''' <summary>
    ''' This command and OpcionesCalendario act as a pair: each shows its panel and checks itself
    ''' while unchecking the other.
    ''' </summary>
    Private Sub InformacionRapida_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles InformacionRapida.Click
        Me.UIPnlPrincipal.SelectedPanel = UIPnlTareas
        OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.False
        InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.True

    End Sub

    Private Sub OpcionesCalendario_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles OpcionesCalendario.Click
        Me.UIPnlPrincipal.SelectedPanel = uiPanelOpciones
        OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.True
        InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    ''' <summary>
    ''' The invoked click already sets these same menu checks through BtnBarOptions_ItemClick; the
    ''' four command handlers below follow the same pattern.
    ''' </summary>
    Private Sub VerDia_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerDia.Click
        BtnBarOptions.Groups(0).Items("PorDia").InvokeOnClick()
        VerDia.Checked = Janus.Windows.UI.InheritableBoolean.True
        VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    Private Sub VerSemanaLaboral_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerSemanaLaboral.Click
        BtnBarOptions.Groups(0).Items("PorSemanaLab").InvokeOnClick()
        VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.True
        VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    Private Sub VerSemana_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerSemana.Click
        BtnBarOptions.Groups(0).Items("PorSemana").InvokeOnClick()
        VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.True
        VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    Private Sub VerMes_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerMes.Click
        BtnBarOptions.Groups(0).Items("PorMes").InvokeOnClick()
        VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
        VerMes.Checked = Janus.Windows.UI.InheritableBoolean.True

    End Sub


    ''' <summary>
    ''' Re-runs the query when the date box loses focus with a value; an empty box runs nothing
    ''' here.
    ''' </summary>
    Private Sub ClbFechaCita_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaCita.Validated
        If Length(ClbFechaCita.Value) > 0 Then
            Me.Execute()
        End If
    End Sub

    ''' <summary>
    ''' Central view switch: the item key picks the schedule view. The chosen item turns red and
    ''' becomes the selected item, the other three turn black, and the four menu commands mirror the
    ''' choice.
    ''' </summary>
    Private Sub BtnBarOptions_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ButtonBar.ItemEventArgs) Handles BtnBarOptions.ItemClick

        Select Case e.Item.Key
            Case "PorDia"
                SchdTareas.View = Janus.Windows.Schedule.ScheduleView.Day
                e.Item.StateStyles.FormatStyle.ForeColor = Drawing.Color.Red
                BtnBarOptions.SelectedItem = e.Item
                BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                VerDia.Checked = Janus.Windows.UI.InheritableBoolean.True
                VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

            Case "PorSemana"
                SchdTareas.View = Janus.Windows.Schedule.ScheduleView.Week
                e.Item.StateStyles.FormatStyle.ForeColor = Drawing.Color.Red
                BtnBarOptions.SelectedItem = e.Item
                BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.True
                VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

            Case "PorSemanaLab"
                SchdTareas.View = Janus.Windows.Schedule.ScheduleView.WorkWeek
                e.Item.StateStyles.FormatStyle.ForeColor = Drawing.Color.Red
                BtnBarOptions.SelectedItem = e.Item
                BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.True
                VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerMes.Checked = Janus.Windows.UI.InheritableBoolean.False

            Case "PorMes"
                SchdTareas.View = Janus.Windows.Schedule.ScheduleView.MonthView
                e.Item.StateStyles.FormatStyle.ForeColor = Drawing.Color.Red
                BtnBarOptions.SelectedItem = e.Item
                BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Drawing.Color.Black
                VerDia.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemanaLaboral.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerSemana.Checked = Janus.Windows.UI.InheritableBoolean.False
                VerMes.Checked = Janus.Windows.UI.InheritableBoolean.True
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the two panel commands checked in line with the panel chosen in the dock group,
    ''' matched by panel Name.
    ''' </summary>
    Private Sub UIPnlCalendario_GroupSelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.GroupSelectedPanelChangedEventArgs) Handles UIPnlCalendario.GroupSelectedPanelChanged
        Select Case e.SelectedPanel.Name
            Case "UIPanelOpciones"
                OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.True
                InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.False
            Case "UIPnlTareas"
                OpcionesCalendario.Checked = Janus.Windows.UI.InheritableBoolean.False
                InformacionRapida.Checked = Janus.Windows.UI.InheritableBoolean.True
        End Select
    End Sub


End Class
