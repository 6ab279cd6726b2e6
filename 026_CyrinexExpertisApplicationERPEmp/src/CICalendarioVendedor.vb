' Shows one salesperson's activities as appointments in a scheduler and lets the user browse,
' inspect and add them. On load the scheduler columns are bound, the work-week view is selected,
' an operator passed in Params is applied and queried, and an Outlook sync action is added. Each
' query needs an operator: QueryExecuting calls AplicarFiltros, which loads the view into a
' DataTable and binds it to the scheduler. Clicking or right-clicking an appointment stores its
' row in DrVendedorActividad, which the quick-info panel, double-click and the "view" commands
' then read. Option Compare Text makes the string Select Case comparisons below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.GlobalActionsOffice
Imports Janus.Windows.UI

Public Class CICalendarioVendedor
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' Row of the last appointment picked by the Click or context-menu Popup handler. It is Nothing
    ''' until one of them runs, and a new query clears the quick-info boxes but leaves this field
    ''' holding the previous row.
    ''' </summary>
    Protected DrVendedorActividad As DataRowView

#Region " Custom Code "

#Region " Inicializa el Formulario "

    ''' <summary>
    ''' Hides the inherited Export toolbar button, which this form does not use.
    ''' </summary>
    Private Sub LoadToolbarButtons()
        Export.Visible = InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Maps each appointment's start and end to the activity's date columns, shows the company as
    ''' description and the activity type as text.
    ''' </summary>
    Private Sub LoadFormOptions()
        SchdTareas.Date = Today.Date 'Se establece la fecha del Schdeduler.
        SchdTareas.StartTimeMember = "FechaCalendario"
        SchdTareas.EndTimeMember = "FechaCalendarioFin"
        SchdTareas.DescriptionMember = "DescEmpresa"
        SchdTareas.TextMember = "DescTipoActividad"
        'Vista Semana Laboral
        Me.BtnBarOptions.Groups(0).Items("PorSemanaLab").InvokeOnClick()
        ' InvokeOnClick above already runs BtnBarOptions_ItemClick, which sets the WorkWeek view
        ' and syncs the menu checks. This line only marks the item as selected in the bar.
        Me.BtnBarOptions.SelectedItem = Me.BtnBarOptions.Groups(0).Items("PorSemanaLab")
    End Sub

    ''' <summary>
    ''' Params, when given, must be a Hashtable.
    ''' </summary>
    Private Sub LoadParams()
        If Not IsNothing(Params) Then
            Dim htListOfParams As Hashtable = CType(Params, Hashtable)

            ' A missing "IDOperario" key yields Nothing. The Execute call below then reaches
            ' QueryExecuting, which shows the "filter by an operator" message and cancels.
            AdvIDOperario.Value = htListOfParams("IDOperario")

            'Se filtra directamente por el valor que venga en params
            Execute()
        End If
    End Sub

    Private Sub LoadToolbarActions()
        ' Adds a form action that runs the Outlook account sync for the operator.
        FormActions.Add("Sincronizar con Outlook", AddressOf AccionSincronizarOutlook, ExpertisApp.GetIcon("recycle.ico", Nothing))
    End Sub

    Private Sub AccionSincronizarOutlook()
        ActionSincronizarCuentas.SincronizarCuentasOperario()
    End Sub

#End Region

#Region " QueryExecuting y Cargar Datos "

    ''' <summary>
    ''' Filters by operator and activity status, both compared as strings with equality. It queries
    ''' "vFrmCalendarioVendedor" itself and binds the result straight to the scheduler. Derived
    ''' forms can override it to change the filters or the source.
    ''' </summary>
    Protected Overridable Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDOperario", FilterOperator.Equal, AdvIDOperario.Value, FilterType.String)
        e.Filter.Add("IDSituacionActividad", FilterOperator.Equal, AdvSituacion.Value, FilterType.String)
        Dim dt As DataTable
        dt = New DataEngine().Filter("vFrmCalendarioVendedor", e.Filter.InnerFilter, Nothing, Nothing, False, False)
        ' Edit events are hooked on the table before it becomes the scheduler's data source.
        BindEditEvents(dt)
        SchdTareas.DataSource = dt
        ' Refresh redraws the appointments from the new table; AppointmentRead then colours each
        ' one.
        SchdTareas.Refresh()
        'Limpiamos los datos del Quick Info
        LimpiarQuickInfo()
    End Sub

    ''' <summary>
    ''' Unbinding leaves the scheduler empty, so results for an earlier operator are not shown.
    ''' </summary>
    Private Sub LimpiarDataGrid()
        SchdTareas.DataSource = Nothing
    End Sub

#End Region

#Region " Menú de Opciones "

    ''' <summary>
    ''' Copies the selected activity into the quick-info text boxes. It reads DrVendedorActividad,
    ''' so a Click or Popup handler must have set it first.
    ''' </summary>
    Protected Overridable Sub CargarQuickInfo()
        ' Concatenating String.Empty turns a DBNull column into an empty string before it reaches
        ' Text.
        TxtTipoActividad.Text = DrVendedorActividad("DescTipoActividad") & String.Empty
        TxtSituacionActividad.Text = DrVendedorActividad("DescSituacionActividad") & String.Empty
        TxtFecha.Text = DrVendedorActividad("Fecha")
        TxtOperario.Text = DrVendedorActividad("DescOperario") & String.Empty
        TxtEmpresa.Text = DrVendedorActividad("DescEmpresa") & String.Empty
        TxtProducto.Text = DrVendedorActividad("DescProducto") & String.Empty
        TxtCampaña.Text = DrVendedorActividad("DescCampaña") & String.Empty
    End Sub

    ''' <summary>
    ''' Blanks every quick-info box. It runs after each query, on a cancelled query, on filter
    ''' clear, and on a click with no appointment selected.
    ''' </summary>
    Protected Overridable Sub LimpiarQuickInfo()
        TxtTipoActividad.Text = String.Empty
        TxtSituacionActividad.Text = String.Empty
        TxtFecha.Text = String.Empty
        TxtOperario.Text = String.Empty
        TxtEmpresa.Text = String.Empty
        TxtProducto.Text = String.Empty
        TxtCampaña.Text = String.Empty
    End Sub

#End Region

#End Region

#Region " Handles "

    ''' <summary>
    ''' Order matters here. The scheduler bindings and default view are set before LoadParams,
    ''' because LoadParams may run a query that binds data to the scheduler.
    ''' </summary>
    Private Sub CICalendarioTareas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarButtons()
        LoadFormOptions()
        LoadParams()
        LoadToolbarActions()
    End Sub

    ''' <summary>
    ''' Runs before every query. A query goes ahead only when an operator is chosen.
    ''' </summary>
    Private Sub CICalendarioTareas_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If [Global].Length(AdvIDOperario.Value) > 0 Then
            AplicarFiltros(e)
        Else
            ExpertisApp.GenerateMessage("Es necesario filtrar por lo menos por un operario.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
            LimpiarDataGrid()
            LimpiarQuickInfo()
            ' Cancelling stops the base query. The scheduler and quick info were cleared just
            ' before, so nothing from an earlier search stays visible.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Clears both Value and Text of the operator search box, so the next query is refused until an
    ''' operator is picked again.
    ''' </summary>
    Private Sub CICalendarioVendedor_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        AdvIDOperario.Value = Nothing
        AdvIDOperario.Text = String.Empty
        LimpiarDataGrid()
        LimpiarQuickInfo()
    End Sub

    ''' <summary>
    ''' Blocks creating appointments by typing in the scheduler. New appointments only come in
    ''' through the AltaCita dialog, followed by a fresh query.
    ''' </summary>
    Private Sub SchdTareas_AddingAppointment(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AddAppointmentEventArgs) Handles SchdTareas.AddingAppointment
        e.Cancel = True
    End Sub

#Region " Citas "

    ''' <summary>
    ''' Opens the activity form filtered by IDActividad. It reads the row stored by the Click
    ''' handler rather than e.Appointment, so it depends on the click before the double-click having
    ''' set DrVendedorActividad.
    ''' </summary>
    Private Sub SchdTareas_AppointmentDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles SchdTareas.AppointmentDoubleClick
        If Not DrVendedorActividad.Row Is Nothing Then
            ExpertisApp.OpenForm("MNTOACT", New FilterItem("IDActividad", FilterOperator.Equal, CInt(DrVendedorActividad.Row("IDActividad")), FilterType.Numeric), Nothing, Nothing)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Raised for each appointment as it is read from the bound table; its only job is to set the
    ''' back colour.
    ''' </summary>
    Private Sub SchdTareas_AppointmentRead(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles SchdTareas.AppointmentRead
        Dim colorIndex As Color

        If Not e.Appointment.DataRow Is Nothing Then
            ' The Color column holds a Win32 colour value with red in the low byte. For example,
            ' 255 converts to pure red, and 16711680 converts to pure blue.
            If [Global].Length(e.Appointment.DataRow("Color")) > 0 Then
                'Asignamos el color de la BBDD. Debido a que el color se almacena en win32 se convierte el valor a Color
                colorIndex = ColorTranslator.FromWin32(e.Appointment.DataRow("Color"))
            Else
                ' Activities whose Color is empty fall back to light blue.
                colorIndex = Color.LightBlue
            End If
            e.Appointment.FormatStyle.BackColor = colorIndex
        End If
    End Sub

#Region " Toolbar "

#Region " Scheduler Resource "

    ''' <summary>
    ''' When several appointments are selected, only the first one feeds the quick info and the
    ''' stored row.
    ''' </summary>
    Private Sub SchdTareas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchdTareas.Click
        Dim oSelected As Janus.Windows.Schedule.ScheduleSelectedAppointments
        oSelected = SchdTareas.SelectedAppointments

        If Not oSelected Is Nothing AndAlso oSelected.Count > 0 Then
            DrVendedorActividad = CType(oSelected(0).DataRow, DataRowView)
            CargarQuickInfo()
        Else
            LimpiarQuickInfo()
        End If
    End Sub

    ''' <summary>
    ''' Picks the view from how many days are selected in the month calendar. For example, 3 days
    ''' gives Day, 5 gives WorkWeek, 7 gives Week and 10 gives Month. With 6 days no branch matches
    ''' and the view is left as it was.
    ''' </summary>
    Private Sub CldMesTarea_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CldMesTarea.SelectionChanged
        Dim iCount As Integer = CldMesTarea.SelectedDates.Length

        If iCount < 5 Then
            Me.BtnBarOptions.Groups(0).Items("PorDia").InvokeOnClick()
        ElseIf iCount = 5 Then
            Me.BtnBarOptions.Groups(0).Items("PorSemanaLab").InvokeOnClick()
        ElseIf iCount = 7 Then
            Me.BtnBarOptions.Groups(0).Items("PorSemana").InvokeOnClick()
        ElseIf iCount > 7 Then
            Me.BtnBarOptions.Groups(0).Items("PorMes").InvokeOnClick()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs when the context menu opens. The "view salesperson" and "view company" entries are
    ''' enabled only for exactly one selected appointment whose row has the matching ID. It also
    ''' replaces DrVendedorActividad, so the menu acts on the right-clicked appointment.
    ''' </summary>
    Private Sub CTxtCalendario_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtxCalendario.Popup
        If SchdTareas.SelectedAppointments.Count = 1 Then
            DrVendedorActividad = CType(SchdTareas.SelectedAppointments(0).DataRow, DataRowView)

            If [Global].Length(DrVendedorActividad.Row("IDOperario")) > 0 Then
                VerVendedor.Enabled = InheritableBoolean.True
            Else
                VerVendedor.Enabled = InheritableBoolean.False
            End If

            If [Global].Length(DrVendedorActividad.Row("IDEmpresa")) > 0 Then
                VerEmpresa.Enabled = InheritableBoolean.True
            Else
                VerEmpresa.Enabled = InheritableBoolean.False
            End If
        Else
            VerVendedor.Enabled = InheritableBoolean.False
            VerEmpresa.Enabled = InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Needs an operator, as queries do. The new appointment is tied to the operator in the search
    ''' box.
    ''' </summary>
    Private Sub AltaCita_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AltaCita.Click
        If [Global].Length(AdvIDOperario.Value) > 0 Then
            Dim frm As New frmAltaCita 'Formulario donde se dan de alta las nuevas citas.
            Dim oDateRange As Janus.Windows.Schedule.DateRange

            frm.Operario = CType(AdvIDOperario.Value, String)
            oDateRange = SchdTareas.SelectedDays
            ' The start of the selected day range is passed as both date and time. It is skipped
            ' when empty or DateTime.MinValue, which leaves the dialog's own defaults.
            If [Global].Length(oDateRange.Start) > 0 AndAlso SchdTareas.SelectedDays.Start <> DateTime.MinValue Then
                frm.Fecha = SchdTareas.SelectedDays.Start
                frm.Hora = SchdTareas.SelectedDays.Start
            End If
            ' Only a confirmed dialog re-runs the query, so the new appointment appears in the
            ' scheduler.
            If frm.ShowDialog = DialogResult.OK Then
                Execute() 'Se realiza una nueva consulta.
            End If
        Else
            ExpertisApp.GenerateMessage("Antes de poder dar de Alta debe filtrar por vendedor la consulta.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

#Region " Información Rápida "

    ''' <summary>
    ''' Opens the salesperson form filtered by the stored row's IDOperario; an empty ID does
    ''' nothing.
    ''' </summary>
    Private Sub VerVendedor_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerVendedor.Click
        If Not DrVendedorActividad.Row Is Nothing Then
            If [Global].Length(DrVendedorActividad.Row("IDOperario")) > 0 Then
                ExpertisApp.OpenForm("VENDEDOR", New FilterItem("IDOperario", FilterOperator.Equal, DrVendedorActividad.Row("IDOperario"), FilterType.String), Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the company form filtered by the stored row's IDEmpresa; an empty ID does nothing.
    ''' </summary>
    Private Sub VerEmpresa_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerEmpresa.Click
        If Not DrVendedorActividad.Row Is Nothing Then
            If [Global].Length(DrVendedorActividad.Row("IDEmpresa")) > 0 Then
                ExpertisApp.OpenForm("MNTEMPRESA", New FilterItem("IDEmpresa", FilterOperator.Equal, DrVendedorActividad.Row("IDEmpresa"), FilterType.String), Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the quick-info panel and keeps the two panel commands mutually exclusive.
    ''' </summary>
    Private Sub InformacionRapida_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles InformacionRapida.Click
        UIPnlPrincipal.SelectedPanel = UIPnlTareas
        OpcionesCalendario.Checked = InheritableBoolean.False
        InformacionRapida.Checked = InheritableBoolean.True
    End Sub

#End Region

#Region " Opciones Calendario "

    ''' <summary>
    ''' Shows the options panel, the counterpart of InformacionRapida_Click.
    ''' </summary>
    Private Sub OpcionesCalendario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles OpcionesCalendario.Click
        UIPnlPrincipal.SelectedPanel = uiPanelOpciones
        OpcionesCalendario.Checked = InheritableBoolean.True
        InformacionRapida.Checked = InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' The invoked item click already sets these same checks; the lines here set them again to the
    ''' same values. The other three view commands below follow the same pattern.
    ''' </summary>
    Private Sub VerDia_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerDia.Click
        Me.BtnBarOptions.Groups(0).Items("PorDia").InvokeOnClick()
        VerDia.Checked = InheritableBoolean.True
        VerSemanaLaboral.Checked = InheritableBoolean.False
        VerSemana.Checked = InheritableBoolean.False
        VerMes.Checked = InheritableBoolean.False
    End Sub

    Private Sub VerSemanaLaboral_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerSemanaLaboral.Click
        Me.BtnBarOptions.Groups(0).Items("PorSemanaLab").InvokeOnClick()
        VerDia.Checked = InheritableBoolean.False
        VerSemanaLaboral.Checked = InheritableBoolean.True
        VerSemana.Checked = InheritableBoolean.False
        VerMes.Checked = InheritableBoolean.False
    End Sub

    Private Sub VerSemana_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerSemana.Click
        Me.BtnBarOptions.Groups(0).Items("PorSemana").InvokeOnClick()
        VerDia.Checked = InheritableBoolean.False
        VerSemanaLaboral.Checked = InheritableBoolean.False
        VerSemana.Checked = InheritableBoolean.True
        VerMes.Checked = InheritableBoolean.False
    End Sub

    Private Sub VerMes_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles VerMes.Click
        Me.BtnBarOptions.Groups(0).Items("PorMes").InvokeOnClick()
        VerDia.Checked = InheritableBoolean.False
        VerSemanaLaboral.Checked = InheritableBoolean.False
        VerSemana.Checked = InheritableBoolean.False
        VerMes.Checked = InheritableBoolean.True
    End Sub

#Region " Getion del cambio de la fecha "

    ''' <summary>
    ''' Moves the scheduler to the chosen date, but only when a date has been entered.
    ''' </summary>
    Private Sub BtnIrAFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnIrAFecha.Click
        If [Global].Length(ClbIrAFecha.Value) > 0 Then
            SchdTareas.Date = CType(ClbIrAFecha.Value, Date)
        End If
    End Sub

    ''' <summary>
    ''' Single point where the view changes: the bar items, the menu commands and the month-calendar
    ''' selection all end up here. Each case sets the scheduler view, marks its item red and the
    ''' other three black, and checks only the matching menu command. A new view key needs a case of
    ''' its own and updates in the other cases.
    ''' </summary>
    Private Sub BtnBarOptions_ItemClick(ByVal sender As System.Object, ByVal e As Janus.Windows.ButtonBar.ItemEventArgs) Handles BtnBarOptions.ItemClick
        Select Case e.Item.Key
            Case "PorDia"
                Me.SchdTareas.View = Janus.Windows.Schedule.ScheduleView.Day

                e.Item.StateStyles.FormatStyle.ForeColor = Color.Red

                BtnBarOptions.SelectedItem = e.Item
                BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Color.Black
                BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Color.Black
                BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Color.Black

                VerDia.Checked = InheritableBoolean.True
                VerSemanaLaboral.Checked = InheritableBoolean.False
                VerSemana.Checked = InheritableBoolean.False
                VerMes.Checked = InheritableBoolean.False
            Case "PorSemana"
                Me.SchdTareas.View = Janus.Windows.Schedule.ScheduleView.Week

                e.Item.StateStyles.FormatStyle.ForeColor = Color.Red

                BtnBarOptions.SelectedItem = e.Item
                BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Color.Black
                BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Color.Black
                BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Color.Black

                VerDia.Checked = InheritableBoolean.False
                VerSemanaLaboral.Checked = InheritableBoolean.False
                VerSemana.Checked = InheritableBoolean.True
                VerMes.Checked = InheritableBoolean.False
            Case "PorSemanaLab"
                Me.SchdTareas.View = Janus.Windows.Schedule.ScheduleView.WorkWeek

                e.Item.StateStyles.FormatStyle.ForeColor = Color.Red

                BtnBarOptions.SelectedItem = e.Item
                BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Color.Black
                BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Color.Black
                BtnBarOptions.Groups(0).Items("PorMes").StateStyles.FormatStyle.ForeColor = Color.Black

                VerDia.Checked = InheritableBoolean.False
                VerSemanaLaboral.Checked = InheritableBoolean.True
                VerSemana.Checked = InheritableBoolean.False
                VerMes.Checked = InheritableBoolean.False
            Case "PorMes"
                Me.SchdTareas.View = Janus.Windows.Schedule.ScheduleView.Month

                e.Item.StateStyles.FormatStyle.ForeColor = Color.Red

                BtnBarOptions.SelectedItem = e.Item
                BtnBarOptions.Groups(0).Items("PorDia").StateStyles.FormatStyle.ForeColor = Color.Black
                BtnBarOptions.Groups(0).Items("PorSemana").StateStyles.FormatStyle.ForeColor = Color.Black
                BtnBarOptions.Groups(0).Items("PorSemanaLab").StateStyles.FormatStyle.ForeColor = Color.Black

                VerDia.Checked = InheritableBoolean.False
                VerSemanaLaboral.Checked = InheritableBoolean.False
                VerSemana.Checked = InheritableBoolean.False
                VerMes.Checked = InheritableBoolean.True
        End Select
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Keeps the menu checks in step when the user switches panel tabs directly. Under Option
    ''' Compare Text the panel names match regardless of letter case.
    ''' </summary>
    Private Sub UIPnlCalendario_GroupSelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.GroupSelectedPanelChangedEventArgs) Handles UIPnlCalendario.GroupSelectedPanelChanged
        Select Case e.SelectedPanel.Name
            Case "UIPanelOpciones"
                OpcionesCalendario.Checked = InheritableBoolean.True
                InformacionRapida.Checked = InheritableBoolean.False
            Case "UIPnlTareas"
                OpcionesCalendario.Checked = InheritableBoolean.False
                InformacionRapida.Checked = InheritableBoolean.True
        End Select
    End Sub

#Region "Handles Filtros "

    ''' <summary>
    ''' Limits the operator search to records with Vendedor set to True. Forcing the predefined
    ''' filter keeps that restriction in the search.
    ''' </summary>
    Private Sub AdvIDOperario_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOperario.SetPredefinedFilter
        e.Filter.Add(New BooleanFilterItem("Vendedor", True))
        e.ForcePredefinedFilter = True
    End Sub

    ''' <summary>
    ''' Picking a valid operator queries at once, with no separate search command needed.
    ''' </summary>
    Private Sub AdvIDOperario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDOperario.Validated
        If [Global].Length(AdvIDOperario.Value) > 0 Then
            ' Se realiza la consulta para este operario.
            Execute()
        End If
    End Sub

#End Region

#End Region

#End Region

End Class
