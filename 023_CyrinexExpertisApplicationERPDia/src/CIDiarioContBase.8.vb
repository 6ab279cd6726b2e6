' Drives the filter panel and result grid of an accounting-journal query form. Account lookups are
' limited to auxiliary accounts of the current fiscal year. Each from/to pair is kept in order:
' when the "from" field loses focus or validates, an empty or smaller "to" is raised to match it.
' When the "to" field validates, a Validar routine clears the "from" field and sends focus back to
' it if "from" still exceeds "to". Each menu handler opens a sibling journal form, passing the
' hashtable from GuardarFiltros, and closes this one only when that form was not already open.
' Option Compare Text makes the account-code string comparisons case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.Consts
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.Joins
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers

Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.ControlAddedEventArgs
#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

#Region "CLASE CIDiarioContBase"

  Partial Public Class CIDiarioContBase
    Inherits CIMnto

#Region "Controles - Cambiar campos obligatorios"

#End Region

#Region "Eventos - Establece Filtro Avanzado"

    ''' <summary>
    ''' Only the grid search key "IDCContable" gets a predefined filter: the current fiscal year and
    ''' Auxiliar = 1, the same restriction the two account fields use. Any other key leaves the
    ''' filter untouched.
    ''' </summary>
    Protected Overridable Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
      Select Case e.Key
        Case "IDCContable"
          e.Filter.Add("IdEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual)
          e.Filter.Add("Auxiliar", FilterOperator.Equal, 1)
      End Select
    End Sub

    ''' <summary>
    ''' Limits the "from" account lookup to auxiliary accounts (Auxiliar = 1) of the fiscal year
    ''' held in DiarioContableGeneral.mstrEjercicioActual.
    ''' </summary>
    Protected Overridable Sub fwiCuentaDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiCuentaDesde.SetPredefinedFilter
      e.Filter.Add("IdEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual)
      e.Filter.Add("Auxiliar", FilterOperator.Equal, 1)
    End Sub

    ''' <summary>
    ''' Applies the same year and auxiliary restriction as the "from" account lookup, so both ends
    ''' of the range come from one account set.
    ''' </summary>
    Protected Overridable Sub fwiCuentaHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiCuentaHasta.SetPredefinedFilter
      e.Filter.Add("IdEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual)
      e.Filter.Add("Auxiliar", FilterOperator.Equal, 1)
    End Sub

#End Region

#Region "Manejo de Menús"
    ''' <summary>
    ''' If the target form is already open, nothing happens and this form stays open. Otherwise the
    ''' filter values are collected before Me.Close, while the controls still hold them.
    ''' </summary>
    Protected Overridable Sub DiarioAnalitico_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DiarioAnalitico.Click
      If Not ExpertisApp.IsFormOpen("CIDI_ANA") Then
        ExpertisApp.OpenForm("CIDI_ANA", , GuardarFiltros())
        Me.Close()
      End If
    End Sub

    ''' <summary>
    ''' Opens the consolidation journal only if at least one fiscal year is flagged both
    ''' VisibleDiario and Consolidacion. The descending sort does not affect the row-count test.
    ''' With no such year, a warning appears and this form stays open.
    ''' </summary>
    Protected Overridable Sub DiarioConsolidacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DiarioConsolidacion.Click
      Dim f As New Filter
      f.Add(New BooleanFilterItem("VisibleDiario", True))
      f.Add(New BooleanFilterItem("Consolidacion", True))
      Dim dt As DataTable = New EjercicioContable().Filter(f, "IDEjercicio DESC")

      If dt.Rows.Count > 0 Then
        If Not ExpertisApp.IsFormOpen("CIDI_CON") Then
          ExpertisApp.OpenForm("CIDI_CON", , GuardarFiltros())
          Me.Close()
        End If
      Else
        ExpertisApp.GenerateMessage("No se encuentran ejercicios configurados para consolidación.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbCrLf)
      End If
    End Sub

    ''' <summary>
    ''' Follows the same open-if-not-open, pass-filters, then-close pattern as the other journal
    ''' menu handlers.
    ''' </summary>
    Protected Overridable Sub DiarioConsolidacionAnalitico_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DiarioConsolidacionAnalitico.Click
      If Not ExpertisApp.IsFormOpen("CIDI_CONANA") Then
        ExpertisApp.OpenForm("CIDI_CONANA", , GuardarFiltros())
        Me.Close()
      End If
    End Sub

    ''' <summary>
    ''' Reopens the plain journal form with the current filter values, closing this one.
    ''' </summary>
    Protected Overridable Sub DiarioContable_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DiarioContable.Click
      If Not ExpertisApp.IsFormOpen("CIDIARIO") Then
        ExpertisApp.OpenForm("CIDIARIO", , GuardarFiltros())
        Me.Close()
      End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern for the export journal form.
    ''' </summary>
    Protected Overridable Sub DiarioExportacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DiarioExportacion.Click
      If Not ExpertisApp.IsFormOpen("CIDI_EXP") Then
        ExpertisApp.OpenForm("CIDI_EXP", , GuardarFiltros())
        Me.Close()
      End If
    End Sub

    ''' <summary>
    ''' Opens the elimination journal only when at least one year is flagged both VisibleDiario and
    ''' Eliminacion. Otherwise it warns and keeps this form open.
    ''' </summary>
    Protected Overridable Sub DiarioEliminacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DiarioEliminacion.Click
      Dim f As New Filter
      f.Add(New BooleanFilterItem("VisibleDiario", True))
      f.Add(New BooleanFilterItem("Eliminacion", True))
      Dim dt As DataTable = New EjercicioContable().Filter(f, "IDEjercicio DESC")

      If dt.Rows.Count > 0 Then
        If Not ExpertisApp.IsFormOpen("CIDI_ELI") Then
          ExpertisApp.OpenForm("CIDI_ELI", , GuardarFiltros())
          Me.Close()
        End If
      Else
        ExpertisApp.GenerateMessage("No se encuentran ejercicios configurados para eliminación.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbCrLf)
      End If
    End Sub

#End Region

    ''' <summary>
    ''' Builds the hashtable handed to the next journal form. "Checked" is always present, and every
    ''' other key is added only when its control's text is non-empty, so the receiving form must
    ''' handle missing keys. Asiento values are stored as their text, the others as the control's
    ''' Value. Example: with only FechaDesde filled, the table holds two entries, Checked and
    ''' FechaDesde.
    ''' </summary>
    Protected Overridable Function GuardarFiltros() As Collections.Hashtable
      Dim htbValoresControles As New Collections.Hashtable

      htbValoresControles.Add("Checked", Me.ChkLimitarResul.Checked)

      If Length(fwiCuentaDesde.Text) > 0 Then htbValoresControles.Add("CuentaDesde", fwiCuentaDesde.Value)
      If Length(fwiCuentaHasta.Text) > 0 Then htbValoresControles.Add("CuentaHasta", fwiCuentaHasta.Value)

      If Length(fwiFechaDesde.Text) > 0 Then htbValoresControles.Add("FechaDesde", fwiFechaDesde.Value)
      If Length(fwiFechaHasta.Text) > 0 Then htbValoresControles.Add("FechaHasta", fwiFechaHasta.Value)

      If Length(fwiAsientoDesde.Text) > 0 Then htbValoresControles.Add("AsientoDesde", fwiAsientoDesde.Text)
      If Length(fwiAsientoHasta.Text) > 0 Then htbValoresControles.Add("AsientoHasta", fwiAsientoHasta.Text)

      If Length(fwiImpApunteDesde.Text) > 0 Then htbValoresControles.Add("ImpDesde", fwiImpApunteDesde.Value)
      If Length(fwiImpApunteHasta.Text) > 0 Then htbValoresControles.Add("ImpHasta", fwiImpApunteHasta.Value)

      If Length(fwiDescApunte.Text) > 0 Then htbValoresControles.Add("Desc", fwiDescApunte.Text)

      If Length(fwiIDTipoApunte.Text) > 0 Then htbValoresControles.Add("Tipo", fwiIDTipoApunte.Value)
      If Length(fwiMoneda.Text) > 0 Then htbValoresControles.Add("Moneda", fwiMoneda.Value)

      If Length(fwiTipoGeneracion.Text) > 0 Then htbValoresControles.Add("TipoGeneracion", fwiTipoGeneracion.Value)

      Return htbValoresControles
    End Function

    ''' <summary>
    ''' Empty overridable hook; nothing in this class calls it.
    ''' </summary>
    Protected Overridable Sub InicializarGrid()

    End Sub


    ''' <summary>
    ''' Compares account codes as strings, not numbers, so the order is character by character. For
    ''' example, "9" sorts after "10" and would trigger the warning. On violation, the "from"
    ''' account is cleared and refocused so the user re-enters the lower bound.
    ''' </summary>
    Protected Overridable Sub ValidarCuentas()
      If Len(fwiCuentaDesde.Text) > 0 AndAlso Len(fwiCuentaHasta.Text) > 0 Then
        If fwiCuentaDesde.Text > fwiCuentaHasta.Text Then
          ExpertisApp.GenerateMessage("La Cuenta Desde debe ser menor o igual que la Cuenta Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          fwiCuentaDesde.Text = String.Empty
          fwiCuentaDesde.Focus()
          Exit Sub
        End If
      End If
    End Sub

    ''' <summary>
    ''' PuntoPorCero rewrites the typed code first, using the field's MaxLength and the current
    ''' year. This way the raise of the "to" account and the range check both work on the final
    ''' text.
    ''' </summary>
    Protected Overridable Sub fwiCuentaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCuentaDesde.Validated
      fwiCuentaDesde.Text = PuntoPorCero(fwiCuentaDesde.Text, fwiCuentaDesde.MaxLength, DiarioContableGeneral.mstrEjercicioActual)

      If Length(fwiCuentaDesde.Text) > 0 Then
        If Length(fwiCuentaHasta.Text) = 0 OrElse fwiCuentaDesde.Text > fwiCuentaHasta.Text Then fwiCuentaHasta.Text = fwiCuentaDesde.Text
      End If

      ValidarCuentas()
    End Sub

    ''' <summary>
    ''' Repeats the raise of the "to" account without the PuntoPorCero conversion, so whichever
    ''' focus event fires, an empty or smaller "to" follows the "from" value.
    ''' </summary>
    Protected Overridable Sub fwiCuentaDesde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCuentaDesde.LostFocus
      If Length(fwiCuentaDesde.Text) > 0 Then
        If Length(fwiCuentaHasta.Text) = 0 OrElse fwiCuentaDesde.Text > fwiCuentaHasta.Text Then fwiCuentaHasta.Text = fwiCuentaDesde.Text
      End If
    End Sub

    ''' <summary>
    ''' Converts the "to" account the same way as the "from" account before checking the range. If
    ''' "from" is now greater, "from" is cleared.
    ''' </summary>
    Protected Overridable Sub fwiCuentaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCuentaHasta.Validated
      fwiCuentaHasta.Text = PuntoPorCero(fwiCuentaHasta.Text, fwiCuentaHasta.MaxLength, DiarioContableGeneral.mstrEjercicioActual)

      ValidarCuentas()
    End Sub

    ''' <summary>
    ''' Checks both amounts by Value. Example: from 500, to 200 gives the warning, empties the
    ''' "from" amount and returns focus to it. Equal amounts pass.
    ''' </summary>
    Protected Overridable Function ValidarImporteApuntes()
      If Length(fwiImpApunteDesde.Value) > 0 AndAlso Length(fwiImpApunteHasta.Value) > 0 Then
        If fwiImpApunteDesde.Value > fwiImpApunteHasta.Value Then
          ExpertisApp.GenerateMessage("El Importe Desde no puede ser mayor que el Importe Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          fwiImpApunteDesde.Text = String.Empty
          fwiImpApunteDesde.Focus()
          Exit Function
        End If
      End If
    End Function

    ''' <summary>
    ''' Example: from 150 with to 100, or with to empty, sets the "to" amount to 150, so a single
    ''' amount filters an exact value.
    ''' </summary>
    Protected Overridable Sub fwiImpApunteDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiImpApunteDesde.Validated
      If Length(fwiImpApunteDesde.Value) > 0 Then
        If Length(fwiImpApunteHasta.Value) = 0 OrElse fwiImpApunteDesde.Value > fwiImpApunteHasta.Value Then fwiImpApunteHasta.Value = fwiImpApunteDesde.Value
      End If
    End Sub

    ''' <summary>
    ''' Repeats the raise of the "to" amount on focus loss.
    ''' </summary>
    Protected Overridable Sub fwiImpApunteDesde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiImpApunteDesde.LostFocus
      If Length(fwiImpApunteDesde.Value) > 0 Then
        If Length(fwiImpApunteHasta.Value) = 0 OrElse fwiImpApunteDesde.Value > fwiImpApunteHasta.Value Then fwiImpApunteHasta.Value = fwiImpApunteDesde.Value
      End If
    End Sub

    ''' <summary>
    ''' Only the "to" amount's validation runs the ordering check, because the "from" handlers
    ''' already raise "to" instead of warning.
    ''' </summary>
    Protected Overridable Sub fwiImpApunteHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiImpApunteHasta.Validated
      ValidarImporteApuntes()
    End Sub

    ''' <summary>
    ''' Requires a "from" Value and non-empty "to" text, then compares the two Values as dates. A
    ''' later "from" date is cleared and refocused.
    ''' </summary>
    Protected Overridable Function ValidarFechas()
      If Length(fwiFechaDesde.Value) > 0 AndAlso Length(fwiFechaHasta.Text) > 0 Then
        If fwiFechaDesde.Value > fwiFechaHasta.Value Then
          ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          fwiFechaDesde.Text = String.Empty
          fwiFechaDesde.Focus()
          Exit Function
        End If
      End If
    End Function

    ''' <summary>
    ''' An empty or earlier "to" date is set to the "from" date, so picking only a start date gives
    ''' a one-day range.
    ''' </summary>
    Protected Overridable Sub fwiFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiFechaDesde.Validated
      If Length(fwiFechaDesde.Value) > 0 Then
        If Length(fwiFechaHasta.Value) = 0 OrElse fwiFechaDesde.Value > fwiFechaHasta.Value Then fwiFechaHasta.Value = fwiFechaDesde.Value
      End If
    End Sub

    ''' <summary>
    ''' Runs the date-order check once the "to" date is committed.
    ''' </summary>
    Protected Overridable Sub fwiFechaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiFechaHasta.Validated
      ValidarFechas()
    End Sub

    ''' <summary>
    ''' Repeats the raise of the "to" date on focus loss.
    ''' </summary>
    Protected Overridable Sub fwiFechaDesde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiFechaDesde.LostFocus
      If Length(fwiFechaDesde.Value) > 0 Then
        If Length(fwiFechaHasta.Value) = 0 OrElse fwiFechaDesde.Value > fwiFechaHasta.Value Then fwiFechaHasta.Value = fwiFechaDesde.Value
      End If
    End Sub

    ''' <summary>
    ''' Converts both entry numbers with CType to Int32 so they compare numerically: from 9 and to
    ''' 10 passes, whereas a string comparison would reject it. Text that is not a valid integer
    ''' makes CType throw.
    ''' </summary>
    Protected Overridable Function ValidarAsientos()
      If Len(fwiAsientoDesde.Text) > 0 AndAlso Len(fwiAsientoHasta.Text) > 0 Then
        If CType(fwiAsientoDesde.Text, Int32) > CType(fwiAsientoHasta.Text, Int32) Then
          ExpertisApp.GenerateMessage("El Asiento Hasta no puede ser más pequeño que el Asiento Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          fwiAsientoDesde.Text = String.Empty
          fwiAsientoDesde.Focus()
          Exit Function
        End If
      End If
    End Function

    ''' <summary>
    ''' Raises the "to" entry number when it is empty or numerically smaller. Example: from 120 with
    ''' to 45 sets "to" to "120".
    ''' </summary>
    Protected Overridable Sub fwiAsientoDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiAsientoDesde.Validated
      If Length(fwiAsientoDesde.Text) > 0 Then
        If Length(fwiAsientoHasta.Text) = 0 OrElse CType(fwiAsientoDesde.Text, Int32) > CType(fwiAsientoHasta.Text, Int32) Then fwiAsientoHasta.Text = fwiAsientoDesde.Text
      End If
    End Sub

    ''' <summary>
    ''' Repeats the same numeric raise on focus loss.
    ''' </summary>
    Protected Overridable Sub fwiAsientoDesde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiAsientoDesde.LostFocus
      If Length(fwiAsientoDesde.Text) > 0 Then
        If Length(fwiAsientoHasta.Text) = 0 OrElse CType(fwiAsientoDesde.Text, Int32) > CType(fwiAsientoHasta.Text, Int32) Then fwiAsientoHasta.Text = fwiAsientoDesde.Text
      End If
    End Sub

    ''' <summary>
    ''' Validating the "to" entry number triggers the numeric order check.
    ''' </summary>
    Protected Overridable Sub fwiAsientoHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiAsientoHasta.Validated
      ValidarAsientos()
    End Sub

#Region "Eventos - Controles de cambio de estado"

    ''' <summary>
    ''' Acts only on a right click over a non-empty grid. All seven drill-down commands are hidden
    ''' first, so none stays visible from a previously clicked row. The ones matching the current
    ''' row's IDTipoApunte are then shown.
    ''' </summary>
    Protected Overridable Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
      If e.Button = System.Windows.Forms.MouseButtons.Right Then
        If Grid.RowCount > 0 Then
          Grid.UiCommandManager1.Commands.Item(cnVER_FACTURA_VENTA).Visible = Janus.Windows.UI.InheritableBoolean.False
          Grid.UiCommandManager1.Commands.Item(cnVER_FACTURA_COMPRA).Visible = Janus.Windows.UI.InheritableBoolean.False
          Grid.UiCommandManager1.Commands.Item(cnVER_ALBARAN_VENTA).Visible = Janus.Windows.UI.InheritableBoolean.False
          Grid.UiCommandManager1.Commands.Item(cnVER_ALBARAN_COMPRA).Visible = Janus.Windows.UI.InheritableBoolean.False
          Grid.UiCommandManager1.Commands.Item(cnVER_OBRA).Visible = Janus.Windows.UI.InheritableBoolean.False
          Grid.UiCommandManager1.Commands.Item(cnVER_ORDEN_FABRICACION).Visible = Janus.Windows.UI.InheritableBoolean.False
          Grid.UiCommandManager1.Commands.Item(cnVER_MOVIMIENTO).Visible = Janus.Windows.UI.InheritableBoolean.False

          ' Reads the entry type of the current grid row and compares it with the
          ' enumDiarioTipoApunte values below. At most one branch matches.
          Dim i As Object = Grid.Value("IDTipoApunte")

          If i = enumDiarioTipoApunte.enumDiarioTipoApunteFacturaVenta Then
            Grid.UiCommandManager1.Commands.Item(cnVER_FACTURA_VENTA).Visible = Janus.Windows.UI.InheritableBoolean.True
          ElseIf i = enumDiarioTipoApunte.enumDiarioTipoApunteFacturaCompra Then
            Grid.UiCommandManager1.Commands.Item(cnVER_FACTURA_COMPRA).Visible = Janus.Windows.UI.InheritableBoolean.True
          ElseIf i = enumDiarioTipoApunte.enumDiarioTipoApunteAlbaranVenta Then
            Grid.UiCommandManager1.Commands.Item(cnVER_ALBARAN_VENTA).Visible = Janus.Windows.UI.InheritableBoolean.True
          ElseIf i = enumDiarioTipoApunte.enumDiarioTipoApunteAlbaranCompra Then
            Grid.UiCommandManager1.Commands.Item(cnVER_ALBARAN_COMPRA).Visible = Janus.Windows.UI.InheritableBoolean.True
          ElseIf i = enumDiarioTipoApunte.enumDiarioTipoApunteMovimiento OrElse _
          i = enumDiarioTipoApunte.enumDiarioTipoApunteMovimientoImportacion Then
            Grid.UiCommandManager1.Commands.Item(cnVER_MOVIMIENTO).Visible = Janus.Windows.UI.InheritableBoolean.True
          ElseIf i = enumDiarioTipoApunte.enumDiarioTipoApunteProduccion OrElse _
          i = enumDiarioTipoApunte.enumDiarioTipoApunteProduccionNeta OrElse _
          i = enumDiarioTipoApunte.enumDiarioTipoApunteProduccionPresupuesto Then
            ' All three production types show the manufacturing-order command. Production and net
            ' production also show movements, while the budget production type shows only the
            ' order.
            Grid.UiCommandManager1.Commands.Item(cnVER_ORDEN_FABRICACION).Visible = Janus.Windows.UI.InheritableBoolean.True
            If Grid.Value("IDTipoApunte") <> enumDiarioTipoApunte.enumDiarioTipoApunteProduccionPresupuesto Then Grid.UiCommandManager1.Commands.Item(cnVER_MOVIMIENTO).Visible = Janus.Windows.UI.InheritableBoolean.True
          End If

          ' The Obra command depends only on IDObra being non-empty in the row, regardless of
          ' entry type, so it can appear alongside any of the commands above.
          If Length(Grid.Value("IDObra")) > 0 Then Grid.UiCommandManager1.Commands.Item(cnVER_OBRA).Visible = Janus.Windows.UI.InheritableBoolean.True
        End If
      End If
    End Sub

#End Region

    ''' <summary>
    ''' Before a grid edit is committed, rows whose TipoGeneracion is False ask for confirmation,
    ''' and answering No cancels the update. When mblnCambioExportado is True, the prompt is skipped
    ''' entirely.
    ''' </summary>
    Protected Overridable Sub jngConsulta_UpdatingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Grid.UpdatingRecord
      With Grid
        If Not mblnCambioExportado AndAlso .Value("TipoGeneracion") = False Then
          If ExpertisApp.GenerateMessage("Está modificando un apunte generado de forma automática. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then
            e.Cancel = True
          End If
        End If
      End With
    End Sub

    ''' <summary>
    ''' After a row is saved, passes its fiscal year, entry number and line id to
    ''' MarcarComoModificados, identifying exactly which journal line changed.
    ''' </summary>
    Protected Overridable Sub Grid_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.RecordUpdated
      MarcarComoModificados(Me.Grid.Value("IDEjercicio"), Me.Grid.Value("NAsiento"), Me.Grid.Value("IDApunte"))
    End Sub

  End Class

#End Region

End Namespace
