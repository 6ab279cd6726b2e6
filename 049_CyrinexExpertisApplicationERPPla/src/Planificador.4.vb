' Drives the three filter panels of the planner form: Trabajos, Tareas and OTs. Each Filtrar
' method collects the non-empty filter fields of its panel into a CIMntoFilter, queries one view
' through DataEngine.Filter and binds the result to that panel's grid. It then shows or hides the
' OperarioPlanif rows of CFControl1 by trade and, except for OTs, by operator. The
' SelectionChanged and Validated handlers mirror the obra, trabajo, operator and trade fields
' between panels, so a choice made in one panel shows up in the others. F5 on a panel's controls
' re-runs that panel's filter. Option Compare Text makes every string comparison here
' case-insensitive, including the trade and operator matches and the panel-name checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class Planificador
    Inherits Form

    ''' <summary>
    ''' Opens the MNTOOT form filtered to the IDOT of the current GridOTs row, showing the wait
    ''' cursor while the form loads.
    ''' </summary>
    Private Sub AccionAbrirOT()
        Me.Cursor = Cursors.WaitCursor
        Engine.UI.ExpertisApp.OpenForm("MNTOOT", New FilterItem("IDOT", GridOTs.GetValue("IDOT")), Nothing, Nothing)
        Me.Cursor = Cursors.Default
    End Sub

#Region "Trabajos"

#Region "Eventos"

    ''' <summary>
    ''' The row's IDOficio is passed to GridFormatStyle.AplicarFormato; the Tareas and OTs grids
    ''' make the same call, so a trade is styled the same way in all three grids.
    ''' </summary>
    Private Sub GridTrabajos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridTrabajos.FormattingRow
        GridFormatStyle.AplicarFormato(e.Row, CStr(e.Row.Cells("IDOficio").Value))
    End Sub

    Private Sub AdvObraTrabajos_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvObraTrabajos.SelectionChanged
        ' Mirrors the obra into the Tareas panel; only the first selected row is read.
        AdvObraTareas.Value = e.Selected.Rows(0).Item("IDObra")
    End Sub

    Private Sub AdvObraTrabajos_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvObraTrabajos.Validated
        ' Clearing the obra here also clears the Tareas obra, using DBNull because the field is
        ' read through Value.
        If Length(AdvObraTrabajos.Value) = 0 Then
            AdvObraTareas.Value = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' Limits the trabajo search to the chosen obra; with obra 12 selected, only trabajos whose
    ''' IDObra is 12 are offered.
    ''' </summary>
    Private Sub AdvTrabajoTrabajos_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTrabajoTrabajos.SetPredefinedFilter
        If Length(AdvObraTrabajos.Value) > 0 Then
            e.Filter.Add("IDObra", FilterOperator.Equal, AdvObraTrabajos.Value, FilterType.Numeric)
        End If
    End Sub

    Private Sub AdvTrabajoTrabajos_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTrabajoTrabajos.SelectionChanged
        AdvTrabajoTareas.Value = e.Selected.Rows(0).Item("IDTrabajo")
    End Sub

    Private Sub AdvTrabajoTrabajos_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvTrabajoTrabajos.Validated
        If Length(AdvTrabajoTrabajos.Value) = 0 Then
            AdvTrabajoTareas.Value = DBNull.Value
        End If
    End Sub

    Private Sub AdvOperarioTrabajos_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOperarioTrabajos.SelectionChanged
        ' The operator field is mirrored through Text rather than Value, and FiltrarTrabajos and
        ' FiltrarTareas also read it through Text.
        AdvOperarioTareas.Text = e.Selected.Rows(0).Item("IDOperario")
    End Sub

    Private Sub AdvOperarioTrabajos_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOperarioTrabajos.Validated
        If Length(AdvOperarioTrabajos.Text) = 0 Then
            AdvOperarioTareas.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Only this panel's checkbox is both enabled and checked. Checking it raises
    ''' chkFiltrarOperariosTrabajos_CheckedChanged, which copies the checked state to the other
    ''' panels while Trabajos is the selected panel; the lines below only enable those panels'
    ''' checkboxes.
    ''' </summary>
    Private Sub AdvOficioTrabajos_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOficioTrabajos.SelectionChanged

        chkFiltrarOperariosTrabajos.Enabled = Length(AdvOficioTrabajos.Text) > 0
        chkFiltrarOperariosTrabajos.Checked = chkFiltrarOperariosTrabajos.Enabled

        ' Si cambio el oficio en trabajos cambiamos el resto
        AdvOficioTareas.Text = e.Selected.Rows(0).Item("IDOficio")
        chkFiltrarOperariosTareas.Enabled = Length(AdvOficioTareas.Text) > 0

        AdvOficioOTs.Text = e.Selected.Rows(0).Item("IDOficio")
        chkFiltrarOperariosOTs.Enabled = Length(AdvOficioOTs.Text) > 0
    End Sub

    ''' <summary>
    ''' An emptied trade clears the trade in all three panels and unchecks and disables every
    ''' operator-filter checkbox, so no panel keeps filtering by a trade that is no longer set.
    ''' </summary>
    Private Sub AdvOficioTrabajos_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOficioTrabajos.Validated
        If Length(AdvOficioTrabajos.Text) = 0 Then
            chkFiltrarOperariosTrabajos.Checked = False
            chkFiltrarOperariosTrabajos.Enabled = False
            AdvOficioTareas.Text = String.Empty
            chkFiltrarOperariosTareas.Checked = False
            chkFiltrarOperariosTareas.Enabled = False
            AdvOficioOTs.Text = String.Empty
            chkFiltrarOperariosOTs.Checked = False
            chkFiltrarOperariosOTs.Enabled = False
        End If
    End Sub

    Private Sub chkFiltrarOperariosTrabajos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFiltrarOperariosTrabajos.CheckedChanged
        ' The selected-panel guard stops the three CheckedChanged handlers from feeding each
        ' other. When this handler sets the Tareas checkbox, the Tareas handler finds that
        ' uiPanelTareas is not selected and returns, so the copies do not bounce back.
        If uiPanel0.SelectedPanel.Name = "uiPanelTrabajos" Then
            chkFiltrarOperariosTareas.Checked = chkFiltrarOperariosTrabajos.Checked
            chkFiltrarOperariosOTs.Checked = chkFiltrarOperariosTrabajos.Checked
        End If
    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Adds only the fields that have a value, so an all-empty panel returns every row of
    ''' vPlanificadorRecursosOficios that still has remaining hours.
    ''' </summary>
    Private Sub FiltrarTrabajos()
        Dim f As New CIMntoFilter

        ' Añadimos un filtro para que no aparezcan las horas que estan finalizadas
        f.Add("HorasRestantes", FilterOperator.BiggerThan, 0, FilterType.Numeric)

        If Length(AdvObraTrabajos.Value) > 0 Then
            f.Add("IDObra", FilterOperator.Equal, AdvObraTrabajos.Value, FilterType.Numeric)
        End If

        If Length(AdvTrabajoTrabajos.Value) > 0 Then
            f.Add("IDTrabajo", FilterOperator.Equal, AdvTrabajoTrabajos.Value, FilterType.Numeric)
        End If

        If Length(AdvOperarioTrabajos.Text) > 0 Then
            f.Add("IDOperario", FilterOperator.Equal, AdvOperarioTrabajos.Text, FilterType.String)
        End If

        If Length(AdvOficioTrabajos.Text) > 0 Then
            f.Add("IDOficio", FilterOperator.Equal, AdvOficioTrabajos.Text, FilterType.String)
        End If

        ' The start bound tests FechaInicio and the end bound tests FechaFin, so a row must lie
        ' wholly inside the range. With a range from day 5 to day 20, a row from day 3 to day 10
        ' is excluded.
        If Length(cbxFechaInicioTrabajos.Value) > 0 Then
            f.Add("FechaInicio", FilterOperator.BiggerEqualThan, cbxFechaInicioTrabajos.Value, FilterType.DateTime)
        End If

        If Length(cbxFechaFinTrabajos.Value) > 0 Then
            f.Add("FechaFin", FilterOperator.LessEqualThan, cbxFechaFinTrabajos.Value, FilterType.DateTime)
        End If

        Dim dt As DataTable = New BE.DataEngine().Filter("vPlanificadorRecursosOficios", f.InnerFilter, Nothing, Nothing, False, False)
        GridTrabajos.DataSource = dt

        ' Painting is suspended while visibility is switched row by row and turned back on once
        ' the loop ends.
        CFControl1.CanPaint = False
        For i As Integer = 0 To CFControl1.Rows.Length - 1
            ' Every row is made visible first, so rows hidden by an earlier filter come back when
            ' the filter is loosened.
            CFControl1.Rows(i).Visible = True
            ' When neither trade nor operator is set, the checks below are skipped and every row
            ' stays visible.
            If Length(AdvOficioTrabajos.Text) > 0 Or Length(AdvOperarioTrabajos.Text) > 0 Then
                ' Hides a row for a different trade only when the checkbox is checked and the row
                ' has a trade; rows with an empty IDOficio always stay visible. Every row must be
                ' an OperarioPlanif or CType throws. With trade ELE set, a FON row is hidden and
                ' an ele row stays.
                If Length(CType(CFControl1.Rows(i), OperarioPlanif).IDOficio) > 0 AndAlso Length(AdvOficioTrabajos.Text) > 0 AndAlso chkFiltrarOperariosTrabajos.Checked AndAlso CType(CFControl1.Rows(i), OperarioPlanif).IDOficio <> AdvOficioTrabajos.Text Then
                    CFControl1.Rows(i).Visible = False
                End If
                ' The operator match does not depend on the checkbox; a row with a different
                ' non-empty IDOperario is hidden even when the trade check kept it.
                If Length(CType(CFControl1.Rows(i), OperarioPlanif).IDOperario) > 0 AndAlso Length(AdvOperarioTrabajos.Text) > 0 AndAlso CType(CFControl1.Rows(i), OperarioPlanif).IDOperario <> AdvOperarioTrabajos.Text Then
                    CFControl1.Rows(i).Visible = False
                End If
            End If
        Next
        CFControl1.CanPaint = True
    End Sub

    ''' <summary>
    ''' Besides this panel, clears the mirrored obra, trabajo and operator fields of Tareas and the
    ''' trade of Tareas and OTs, so the cleared values are not left in the other panels.
    ''' </summary>
    Private Sub DeleteFilterTrabajos()
        AdvObraTrabajos.TextBox.Clear()
        AdvObraTareas.TextBox.Clear()

        AdvTrabajoTrabajos.TextBox.Clear()
        AdvTrabajoTareas.TextBox.Clear()

        AdvOficioTrabajos.TextBox.Clear()
        AdvOficioTareas.TextBox.Clear()
        AdvOficioOTs.TextBox.Clear()

        AdvOperarioTrabajos.TextBox.Clear()
        AdvOperarioTareas.TextBox.Clear()

        cbxFechaInicioTrabajos.TextBox.Clear()
        cbxFechaFinTrabajos.TextBox.Clear()

        ' Setting Checked raises chkFiltrarOperariosTrabajos_CheckedChanged, which unchecks the
        ' Tareas and OTs checkboxes only while Trabajos is the selected panel.
        chkFiltrarOperariosTrabajos.Checked = False
        chkFiltrarOperariosTrabajos.Enabled = False
    End Sub

#End Region

#End Region

#Region "Tareas"

#Region "Eventos"

    Private Sub GridTareas_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridTareas.FormattingRow
        GridFormatStyle.AplicarFormato(e.Row, CStr(e.Row.Cells("IDOficio").Value))
    End Sub

    ''' <summary>
    ''' Mirror of AdvObraTrabajos_SelectionChanged in the other direction.
    ''' </summary>
    Private Sub AdvObraTareas_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvObraTareas.SelectionChanged
        AdvObraTrabajos.Value = e.Selected.Rows(0).Item("IDObra")
    End Sub

    Private Sub AdvObraTareas_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvObraTareas.Validated
        If Length(AdvObraTareas.Value) = 0 Then
            AdvObraTrabajos.Value = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' Limits the trabajo search to the obra chosen in this panel, as in the Trabajos panel.
    ''' </summary>
    Private Sub AdvTrabajoTareas_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvTrabajoTareas.SetPredefinedFilter
        If Length(AdvObraTareas.Value) > 0 Then
            e.Filter.Add("IDObra", FilterOperator.Equal, AdvObraTareas.Value, FilterType.Numeric)
        End If
    End Sub

    Private Sub AdvTrabajoTareas_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTrabajoTareas.SelectionChanged
        AdvTrabajoTrabajos.Value = e.Selected.Rows(0).Item("IDTrabajo")
    End Sub

    Private Sub AdvTrabajoTareas_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvTrabajoTareas.Validated
        If Length(AdvTrabajoTareas.Value) = 0 Then AdvTrabajoTrabajos.Value = String.Empty
    End Sub

    Private Sub AdvOperarioTareas_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOperarioTareas.SelectionChanged
        AdvOperarioTrabajos.Text = e.Selected.Rows(0).Item("IDOperario")
    End Sub

    Private Sub AdvOperarioTareas_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOperarioTareas.Validated
        If Length(AdvOperarioTareas.Text) = 0 Then
            AdvOperarioTrabajos.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as AdvOficioTrabajos_SelectionChanged: this checkbox is checked, and its
    ''' handler copies the state to the others while Tareas is selected.
    ''' </summary>
    Private Sub AdvOficioTareas_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOficioTareas.SelectionChanged
        chkFiltrarOperariosTareas.Enabled = Length(AdvOficioTareas.Text) > 0
        chkFiltrarOperariosTareas.Checked = chkFiltrarOperariosTareas.Enabled

        AdvOficioTrabajos.Text = e.Selected.Rows(0).Item("IDOficio")
        chkFiltrarOperariosTrabajos.Enabled = Length(AdvOficioTrabajos.Text) > 0

        AdvOficioOTs.Text = e.Selected.Rows(0).Item("IDOficio")
        chkFiltrarOperariosOTs.Enabled = Length(AdvOficioOTs.Text) > 0
    End Sub

    ''' <summary>
    ''' Resets the trade and every operator-filter checkbox across all three panels, as the other
    ''' two trade Validated handlers do.
    ''' </summary>
    Private Sub AdvOficioTareas_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOficioTareas.Validated
        If Length(AdvOficioTareas.Text) = 0 Then
            chkFiltrarOperariosTareas.Checked = False
            chkFiltrarOperariosTareas.Enabled = False
            AdvOficioTrabajos.Text = String.Empty
            chkFiltrarOperariosTrabajos.Checked = False
            chkFiltrarOperariosTrabajos.Enabled = False
            AdvOficioOTs.Text = String.Empty
            chkFiltrarOperariosOTs.Checked = False
            chkFiltrarOperariosOTs.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Guarded by the selected panel for the same reason as the Trabajos handler, so the three
    ''' handlers cannot trigger each other in a loop.
    ''' </summary>
    Private Sub chkFiltrarOperariosTareas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFiltrarOperariosTareas.CheckedChanged
        If uiPanel0.SelectedPanel.Name = "uiPanelTareas" Then
            chkFiltrarOperariosTrabajos.Checked = chkFiltrarOperariosTareas.Checked
            chkFiltrarOperariosOTs.Checked = chkFiltrarOperariosTareas.Checked
        End If
    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Same flow as FiltrarTrabajos but queries vPlanificacionTareas with this panel's fields;
    ''' FechaInicio and FechaFin bound the range the same way.
    ''' </summary>
    Private Sub FiltrarTareas()
        Dim f As New CIMntoFilter

        ' Añadimos un filtro para que no aparezcan las horas que estan finalizadas
        f.Add("HorasRestantes", FilterOperator.BiggerThan, 0, FilterType.Numeric)

        If Length(AdvObraTareas.Value) > 0 Then
            f.Add("IDObra", FilterOperator.Equal, AdvObraTareas.Value, FilterType.Numeric)
        End If

        If Length(AdvTrabajoTareas.Value) > 0 Then
            f.Add("IDTrabajo", FilterOperator.Equal, AdvTrabajoTareas.Value, FilterType.Numeric)
        End If

        If Length(AdvOficioTareas.Text) > 0 Then
            f.Add("IDOficio", FilterOperator.Equal, AdvOficioTareas.Text, FilterType.String)
        End If

        If Length(AdvOperarioTareas.Text) > 0 Then
            f.Add("IDOperario", FilterOperator.Equal, AdvOperarioTareas.Text, FilterType.String)
        End If

        If Length(cbxFechaInicioTareas.Value) > 0 Then
            f.Add("FechaInicio", FilterOperator.BiggerEqualThan, cbxFechaInicioTareas.Value, FilterType.DateTime)
        End If

        If Length(cbxFechaFinTareas.Value) > 0 Then
            f.Add("FechaFin", FilterOperator.LessEqualThan, cbxFechaFinTareas.Value, FilterType.DateTime)
        End If

        Dim dt As DataTable = New BE.DataEngine().Filter("vPlanificacionTareas", f.InnerFilter, Nothing, Nothing, False, False)
        GridTareas.DataSource = dt

        ' Same visibility rules as FiltrarTrabajos: the trade match needs the checkbox and the
        ' operator match does not.
        CFControl1.CanPaint = False
        For i As Integer = 0 To CFControl1.Rows.Length - 1
            CFControl1.Rows(i).Visible = True
            If Length(AdvOficioTareas.Text) > 0 Or Length(AdvOperarioTareas.Text) > 0 Then
                If Length(CType(CFControl1.Rows(i), OperarioPlanif).IDOficio) > 0 AndAlso Length(AdvOficioTareas.Text) > 0 AndAlso chkFiltrarOperariosTareas.Checked AndAlso CType(CFControl1.Rows(i), OperarioPlanif).IDOficio <> AdvOficioTareas.Text Then
                    CFControl1.Rows(i).Visible = False
                End If
                If Length(CType(CFControl1.Rows(i), OperarioPlanif).IDOperario) > 0 AndAlso Length(AdvOperarioTareas.Text) > 0 AndAlso CType(CFControl1.Rows(i), OperarioPlanif).IDOperario <> AdvOperarioTareas.Text Then
                    CFControl1.Rows(i).Visible = False
                End If
            End If
        Next
        CFControl1.CanPaint = True

    End Sub

    ''' <summary>
    ''' Clears only this panel's own fields and checkbox, unlike DeleteFilterTrabajos, which also
    ''' clears the mirrored fields of the other panels.
    ''' </summary>
    Private Sub DeleteFilterTareas()
        AdvObraTareas.TextBox.Clear()
        AdvTrabajoTareas.TextBox.Clear()
        AdvOficioTareas.TextBox.Clear()
        AdvOperarioTareas.TextBox.Clear()
        cbxFechaInicioTareas.TextBox.Clear()
        cbxFechaFinTareas.TextBox.Clear()
        advIDTarea.TextBox.Clear()
        chkFiltrarOperariosTareas.Checked = False
        chkFiltrarOperariosTareas.Enabled = False
    End Sub

#End Region

#End Region

#Region "OTs"

#Region "Eventos"

    Private Sub GridOTs_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridOTs.FormattingRow
        GridFormatStyle.AplicarFormato(e.Row, CStr(e.Row.Cells("IDOficio").Value))
    End Sub

    ''' <summary>
    ''' Same pattern as the other trade handlers: this checkbox is checked, and the other two panels
    ''' receive the trade and have their checkboxes enabled.
    ''' </summary>
    Private Sub AdvOficioOTs_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOficioOTs.SelectionChanged
        chkFiltrarOperariosOTs.Enabled = Length(AdvOficioOTs.Text) > 0
        chkFiltrarOperariosOTs.Checked = chkFiltrarOperariosOTs.Enabled

        AdvOficioTrabajos.Text = e.Selected.Rows(0).Item("IDOficio")
        chkFiltrarOperariosTrabajos.Enabled = Length(AdvOficioTrabajos.Text) > 0

        AdvOficioTareas.Text = e.Selected.Rows(0).Item("IDOficio")
        chkFiltrarOperariosTareas.Enabled = Length(AdvOficioTareas.Text) > 0
    End Sub

    ''' <summary>
    ''' Resets the trade and every operator-filter checkbox across all three panels, as in the other
    ''' trade Validated handlers.
    ''' </summary>
    Private Sub AdvOficioOTs_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOficioOTs.Validated
        If Length(AdvOficioOTs.Text) = 0 Then
            chkFiltrarOperariosOTs.Checked = False
            chkFiltrarOperariosOTs.Enabled = False
            AdvOficioTrabajos.Text = String.Empty
            chkFiltrarOperariosTrabajos.Checked = False
            chkFiltrarOperariosTrabajos.Enabled = False
            AdvOficioTareas.Text = String.Empty
            chkFiltrarOperariosTareas.Checked = False
            chkFiltrarOperariosTareas.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same panel-name guard, keyed to uiPanelOTs.
    ''' </summary>
    Private Sub chkFiltrarOperariosOTs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFiltrarOperariosOTs.CheckedChanged
        If uiPanel0.SelectedPanel.Name = "uiPanelOTs" Then
            chkFiltrarOperariosTrabajos.Checked = chkFiltrarOperariosOTs.Checked
            chkFiltrarOperariosTareas.Checked = chkFiltrarOperariosOTs.Checked
        End If
    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' The OTs panel has no operator or obra fields; it filters by IDOT, trade and a start-date
    ''' range.
    ''' </summary>
    Private Sub FiltrarOTs()
        Dim f As New CIMntoFilter

        ' Añadimos un filtro para que no aparezcan las horas que estan finalizadas
        f.Add("HorasRestantes", FilterOperator.BiggerThan, 0, FilterType.Numeric)

        If Length(advIDOT.Value) > 0 Then
            f.Add("IDOT", FilterOperator.Equal, advIDOT.Value, FilterType.Numeric)
        End If

        If Length(AdvOficioOTs.Text) > 0 Then
            f.Add("IDOficio", FilterOperator.Equal, AdvOficioOTs.Text, FilterType.String)
        End If

        ' Both bounds test FechaInicio, so this is a range on the start date only; from day 5 to
        ' day 20 keeps an OT starting on day 12, whatever its end date.
        If Length(cbxFechaInicioOTsDesde.Value) > 0 Then
            f.Add("FechaInicio", FilterOperator.BiggerEqualThan, cbxFechaInicioOTsDesde.Value, FilterType.DateTime)
        End If

        If Length(cbxFechaInicioOTsHasta.Value) > 0 Then
            f.Add("FechaInicio", FilterOperator.LessEqualThan, cbxFechaInicioOTsHasta.Value, FilterType.DateTime)
        End If

        Dim dt As DataTable = New BE.DataEngine().Filter("vPlanificacionOTs", f.InnerFilter, Nothing, Nothing, False, False)
        GridOTs.DataSource = dt

        ' Only the trade rule applies here, gated by the OTs checkbox; rows with an empty IDOficio
        ' stay visible.
        CFControl1.CanPaint = False
        For i As Integer = 0 To CFControl1.Rows.Length - 1
            CFControl1.Rows(i).Visible = True
            If Length(CType(CFControl1.Rows(i), OperarioPlanif).IDOficio) > 0 AndAlso Length(AdvOficioOTs.Text) > 0 AndAlso chkFiltrarOperariosOTs.Checked AndAlso CType(CFControl1.Rows(i), OperarioPlanif).IDOficio <> AdvOficioOTs.Text Then
                CFControl1.Rows(i).Visible = False
            End If
        Next
        CFControl1.CanPaint = True
    End Sub

    ''' <summary>
    ''' Both search fields are reset through Value as well as Clear, while the date fields are
    ''' cleared through their TextBox.
    ''' </summary>
    Private Sub DeleteFilterOTs()
        advIDOT.Value = Nothing
        advIDOT.Clear()

        AdvOficioOTs.Value = Nothing
        AdvOficioOTs.Clear()

        cbxFechaInicioOTsDesde.TextBox.Clear()
        cbxFechaInicioOTsHasta.TextBox.Clear()

        chkFiltrarOperariosOTs.Checked = False
        chkFiltrarOperariosOTs.Enabled = False
    End Sub

#End Region

#End Region

#Region "Teclas aceleradoras"

    ''' <summary>
    ''' F5 on any listed Trabajos control or on its grid re-runs FiltrarTrabajos, but only while
    ''' uiPanel0 is not closed.
    ''' </summary>
    Private Sub F5_Trabajos_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxFechaInicioTrabajos.KeyDown, cbxFechaFinTrabajos.KeyDown, chkFiltrarOperariosTrabajos.KeyDown, AdvOperarioTrabajos.KeyDown, AdvOficioTrabajos.KeyDown, AdvObraTrabajos.KeyDown, AdvTrabajoTrabajos.KeyDown, GridTrabajos.KeyDown
        If e.KeyCode = Keys.F5 AndAlso uiPanel0.Closed = False Then
            FiltrarTrabajos()
        End If
    End Sub

    ''' <summary>
    ''' Same F5 rule for the Tareas panel controls and grid.
    ''' </summary>
    Private Sub F5_Tareas_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxFechaInicioTareas.KeyDown, cbxFechaFinTareas.KeyDown, chkFiltrarOperariosTareas.KeyDown, AdvOperarioTareas.KeyDown, AdvOficioTareas.KeyDown, AdvTrabajoTareas.KeyDown, AdvObraTareas.KeyDown, GridTareas.KeyDown
        If e.KeyCode = Keys.F5 AndAlso uiPanel0.Closed = False Then
            FiltrarTareas()
        End If
    End Sub

    ''' <summary>
    ''' Same F5 rule for the OTs panel controls and grid.
    ''' </summary>
    Private Sub F5_OTs_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxFechaInicioOTsDesde.KeyDown, cbxFechaInicioOTsHasta.KeyDown, chkFiltrarOperariosOTs.KeyDown, AdvOficioOTs.KeyDown, advIDOT.KeyDown, GridOTs.KeyDown
        If e.KeyCode = Keys.F5 AndAlso uiPanel0.Closed = False Then
            FiltrarOTs()
        End If
    End Sub

#End Region

End Class
