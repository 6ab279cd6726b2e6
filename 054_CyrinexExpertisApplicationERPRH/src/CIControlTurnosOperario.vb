' Shows a monthly grid for the chosen year and month, with one column per day holding each
' operator's shift type, plus worked and vacation hours, and lets the user change shifts and day
' types before saving. Filtering builds the day columns, loads the month's calendar rows into
' mdtDatos and pivots them into mdtGrid, which the grid displays. Cell edits and context-menu
' commands write into mdtDatos, and the row formatter reads it back to colour each day cell. The
' enabled state of the accept and cancel commands serves as the unsaved-changes flag. F9 saves the
' pending rows of mdtDatos and F10 reloads them.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.RH
Imports UIExpertisApp = Cyrinex.Expertis.Engine.UI.ExpertisApp

Partial Public Class CIControlTurnosOperario

    ''' <summary>
    ''' Pivoted table bound to the grid. It has one row per operator, with four fixed columns and
    ''' one text column per day, named "1" up to the month's last day.
    ''' </summary>
    Private mdtGrid As DataTable
    ''' <summary>
    ''' Operator master rows, loaded once on form load. Their order sets the order in which grid
    ''' rows are added.
    ''' </summary>
    Private mdtOperario As DataTable
    ''' <summary>
    ''' Calendar rows of the filtered month. Cell edits and day-type commands change these rows, and
    ''' the save on F9 sends them.
    ''' </summary>
    Private mdtDatos As DataTable
    ''' <summary>
    ''' Shift types offered in each day cell's drop-down.
    ''' </summary>
    Private mdtTipoTurno As DataTable
    ''' <summary>
    ''' Day number captured by a right-click over a day column. The context-menu handler reads it to
    ''' locate the calendar row.
    ''' </summary>
    Private mColumnKeyMouseDown As String

#Region "Enum"
    ''' <summary>
    ''' Values are compared with the stored TipoDia column and written into it, so with default
    ''' numbering Laborable is 0, Festivo 1 and Vacacion 2.
    ''' </summary>
    Private Enum TipoDia
        Laborable
        Festivo
        Vacacion
    End Enum
#End Region

    ''' <summary>
    ''' The commands start disabled because nothing is pending yet. Shift types must be loaded
    ''' before ADDGridColumns binds them to the day drop-downs.
    ''' </summary>
    Private Sub CIControlTurnosOperario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cmdCancelar.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.cmAceptar.Enabled = Janus.Windows.UI.InheritableBoolean.False

        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True

        mdtTipoTurno = New Engine.BE.DataEngine().Filter("vCIControlTurnosTiposTurno")

        LoadFormatStyles()
        LoadOperarios()
        CommonMembers.RellenarComboAños(Me.cboAño)
        LoadEnums()
        InitFilterCriteria()
    End Sub

    Private Sub LoadFormatStyles()
        GridFormatStyle.CrearFormatos(Me.Grid, GridFormatStyle.TipoFormato.TipoDia, False)
        GridFormatStyle.CrearFormatos(Me.Grid, GridFormatStyle.TipoFormato.TipoDiaFestivo, False)
        GridFormatStyle.CrearFormatos(Me.Grid, GridFormatStyle.TipoFormato.TipoDiaVacacion, False)
    End Sub

    Private Sub LoadEnums()
        cboMes.DataSource = General.GetMesesAño()
    End Sub

    Private Sub InitFilterCriteria()
        ' Defaults the filter to the current year and month. This also runs when the filter is
        ' cleared.
        cboAño.Value = Year(Today)
        cboMes.Value = DatePart(DateInterval.Month, Date.Today, , )
    End Sub

    Private Sub LoadOperarios()
        mdtOperario = New Engine.BE.DataEngine().Filter("tbMaestroOperario")
    End Sub

    Private Sub CIControlTurnosOperario_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The default query is always cancelled, and the grid is built by hand instead. Reloading
        ' is refused while cancel is enabled, because CargarDatos would replace mdtDatos and drop
        ' pending edits.
        e.Cancel = True

        If Me.cmdCancelar.Enabled = Janus.Windows.UI.InheritableBoolean.True Then
            UIExpertisApp.GenerateMessage("Tiene registros pendientes de guardar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Length(cboAño.Value) = 0 Then
            UIExpertisApp.GenerateMessage("Es obligatorio seleccionar un año antes de filtrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Length(cboMes.Value) = 0 Then
            UIExpertisApp.GenerateMessage("Es obligatorio seleccionar un mes antes de filtrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Columns must exist before CargarDatos, which writes into the day columns by name.
            ADDGridColumns()
            CargarDatos()
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Unmodified
        End If
    End Sub

    Private Sub CIControlTurnosOperario_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        InitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid columns and a fresh mdtGrid with matching names, so binding pairs them by
    ''' key. For February 2024, DaysInMonth gives 29, so columns "1" to "29" follow the four fixed
    ''' ones.
    ''' </summary>
    Private Sub ADDGridColumns()
        Me.Grid.Columns.Clear()
        mdtGrid = New DataTable
        mdtGrid.Columns.Add("IDOperario", GetType(String))
        Me.Grid.Columns.Add("IDOperario")
        Me.Grid.Columns("IDOperario").Caption = "IDOperario"
        Me.Grid.Columns("IDOperario").Width = 80
        Me.Grid.Columns("IDOperario").Visible = False
        Me.Grid.Columns("IDOperario").EditType = Janus.Windows.GridEX.EditType.NoEdit

        mdtGrid.Columns.Add("DescOperario", GetType(String))
        Me.Grid.Columns.Add("DescOperario")
        Me.Grid.Columns("DescOperario").Caption = UIExpertisApp.Traslate("Operario")
        Me.Grid.Columns("DescOperario").Width = 200
        Me.Grid.Columns("DescOperario").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.Columns("DescOperario").CellToolTip = Janus.Windows.GridEX.CellToolTip.Column

        mdtGrid.Columns.Add("HorasTrabajadas", GetType(String))
        Me.Grid.Columns.Add("HorasTrabajadas")
        Me.Grid.Columns("HorasTrabajadas").Caption = UIExpertisApp.Traslate("H. Trabajadas")
        Me.Grid.Columns("HorasTrabajadas").Width = 80
        Me.Grid.Columns("HorasTrabajadas").HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.Grid.Columns("HorasTrabajadas").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.Grid.Columns("HorasTrabajadas").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.Columns("HorasTrabajadas").HeaderToolTip = UIExpertisApp.Traslate("Horas Trabajadas")

        mdtGrid.Columns.Add("HorasVacaciones", GetType(String))
        Me.Grid.Columns.Add("HorasVacaciones")
        Me.Grid.Columns("HorasVacaciones").Caption = UIExpertisApp.Traslate("H. Vacaciones")
        Me.Grid.Columns("HorasVacaciones").Width = 80
        Me.Grid.Columns("HorasVacaciones").HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.Grid.Columns("HorasVacaciones").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.Grid.Columns("HorasVacaciones").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.Columns("HorasVacaciones").HeaderToolTip = UIExpertisApp.Traslate("Horas Vacaciones")

        Dim mKey As String

        ' The combo values are used as year and month numbers. QueryExecuting has already checked
        ' that neither is empty.
        For i As Integer = 1 To DateTime.DaysInMonth(cboAño.Value, cboMes.Value)
            mKey = i.ToString
            mdtGrid.Columns.Add(mKey, GetType(String))
            Me.Grid.Columns.Add(mKey)
            Me.Grid.Columns(mKey).Width = 25
            Me.Grid.Columns(mKey).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
            Me.Grid.Columns(mKey).TextAlignment = Janus.Windows.GridEX.TextAlignment.Center

            Me.Grid.Columns(mKey).EditType = Janus.Windows.GridEX.EditType.MultiColumnDropDown
            ' Every day column shares the same drop-down, bound to the shift types loaded on form
            ' load.
            Me.Grid.Columns(mKey).DropDown = Me.Grid.DropDowns("TiposTurno")
            Me.Grid.Columns(mKey).DropDown.SetDataBinding(mdtTipoTurno, "")

            Me.Grid.Columns(mKey).CellToolTip = Janus.Windows.GridEX.CellToolTip.Column
        Next

    End Sub

    ''' <summary>
    ''' Fills mdtDatos for the month, then pivots it: each calendar row fills one cell of its
    ''' operator's grid row, in the column for the day of its Fecha. For example, a row for 14
    ''' February with shift "N" puts "N" in column "14". Operators without calendar rows get no grid
    ''' row.
    ''' </summary>
    Private Sub CargarDatos()
        ' A non-numeric month would break the date built below, so it falls back to the current
        ' month.
        If Length(cboMes.Value) > 0 AndAlso Not IsNumeric(cboMes.Value) Then
            cboMes.Value = DatePart(DateInterval.Month, Date.Today, , )
        End If

        Dim mfilter As New Filter
        ' The range runs from the first to the last day of the month, inclusive.
        mfilter.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, New Date(cboAño.Value, cboMes.Value, 1)))
        mfilter.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, New Date(cboAño.Value, cboMes.Value, DateTime.DaysInMonth(cboAño.Value, cboMes.Value))))
        mdtDatos = New Cyrinex.Expertis.Business.General.CalendarioOperario().Filter(mfilter)

        ' With no calendar rows, the empty mdtGrid is still bound, so the grid shows just the new
        ' columns.
        If mdtDatos.Rows.Count > 0 Then
            Dim dtOperarioHoraTrabajada As DataTable
            mfilter.Clear()
            mfilter.Add(New NumberFilterItem("Año", cboAño.Value))
            mfilter.Add(New NumberFilterItem("Mes", cboMes.Value))
            ' Hour totals come from a separate view filtered by year and month. The first row
            ' matching the operator and day type is used.
            dtOperarioHoraTrabajada = New Engine.BE.DataEngine().Filter("vCIControlTurnosOperarioHoras", mfilter)
            Dim drGrid() As DataRow
            Dim mNewRow As DataRow
            Dim mFilterString As String
            Dim mHorasTrabajadas As Double
            Dim mHorasVacaciones As Double
            Dim mDataView As DataView
            Dim mRowsToCopyLinea() As DataRow

            For Each mRowsToCopyGrid As DataRow In Me.mdtOperario.Select
                ' The same ADO filter text selects this operator's rows in mdtDatos, in the hours
                ' view and in mdtGrid.
                mFilterString = New Engine.StringFilterItem("IDOperario", mRowsToCopyGrid("IDOperario")).Compose(New Engine.AdoFilterComposer)

                mRowsToCopyLinea = mdtDatos.Select(mFilterString)

                For Each mRowsLinea As DataRow In mRowsToCopyLinea

                    mHorasTrabajadas = 0
                    mHorasVacaciones = 0
                    ' Hours stay 0 when no row matches, and Nz turns a null Horas into 0.
                    If dtOperarioHoraTrabajada.Rows.Count > 0 Then
                        mDataView = New DataView(dtOperarioHoraTrabajada)

                        ' The enum value goes into the filter as its number, giving "TipoDia=0 AND
                        ' ..." for worked hours.
                        mDataView.RowFilter = "TipoDia=" & TipoDia.Laborable & " AND " & mFilterString

                        If mDataView.Count > 0 Then
                            mHorasTrabajadas = Nz(mDataView.Item(0).Item("Horas"), 0)
                        End If

                        mDataView.RowFilter = "TipoDia=" & TipoDia.Vacacion & " AND " & mFilterString
                        If mDataView.Count > 0 Then
                            mHorasVacaciones = Nz(mDataView.Item(0).Item("Horas"), 0)
                        End If
                    End If

                    ' The operator's first calendar row creates the grid row and later ones fill
                    ' it in. A second load, as F10 does, therefore overwrites cells instead of
                    ' adding duplicates.
                    drGrid = mdtGrid.Select(mFilterString)
                    If drGrid.Length > 0 Then
                        drGrid(0).Item(CDate(mRowsLinea("Fecha")).Day.ToString) = mRowsLinea("IDTipoTurno")
                        drGrid(0).Item("HorasTrabajadas") = mHorasTrabajadas
                        drGrid(0).Item("HorasVacaciones") = mHorasVacaciones
                    Else
                        mNewRow = mdtGrid.NewRow
                        mNewRow.Item("IDOperario") = mRowsLinea("IDOperario")
                        mNewRow.Item("DescOperario") = mRowsToCopyGrid("DescOperario")
                        mNewRow.Item(CDate(mRowsLinea("Fecha")).Day.ToString) = mRowsLinea("IDTipoTurno")
                        mNewRow.Item("HorasTrabajadas") = mHorasTrabajadas
                        mNewRow.Item("HorasVacaciones") = mHorasVacaciones
                        mdtGrid.Rows.Add(mNewRow)
                    End If
                Next
            Next
        End If

        Me.Grid.DataSource = mdtGrid
    End Sub

    Private Sub cmAceptar1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles cmAceptar1.Click
        ' Routes through the key handler so saving and cancelling each run in one place.
        Me.ProcessDialogKey(Keys.F9)
    End Sub

    Private Sub cmdCancelar1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles cmdCancelar1.Click
        Me.ProcessDialogKey(Keys.F10)
    End Sub

    ''' <summary>
    ''' Sets the day type of the calendar row under the right-clicked day for the current grid row.
    ''' Nothing happens if no day was captured or no calendar row exists for that date.
    ''' </summary>
    Private Sub MiContextMenu_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles MiContextMenu.CommandClick
        If Length(mColumnKeyMouseDown) > 0 Then
            Dim mFilter As New Filter
            mFilter.Add(New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")))
            mFilter.Add(New StringFilterItem("Fecha", New Date(cboAño.Value, cboMes.Value, CInt(mColumnKeyMouseDown))))

            Dim mDataView As New DataView(mdtDatos, mFilter.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

            If mDataView.Count > 0 Then
                Select Case e.Command.Key
                    Case cmdDiaLaborable.Key
                        mDataView(0).Row("TipoDia") = TipoDia.Laborable
                    Case cmdDiaFestivo.Key
                        mDataView(0).Row("TipoDia") = TipoDia.Festivo
                    Case cmdDiaVacacion.Key
                        mDataView(0).Row("TipoDia") = TipoDia.Vacacion
                End Select

                ' Enabling both commands marks unsaved changes, which blocks filtering until the
                ' user saves or cancels.
                cmdCancelar.Enabled = Janus.Windows.UI.InheritableBoolean.True
                cmAceptar.Enabled = Janus.Windows.UI.InheritableBoolean.True

                ' Refresh re-runs FormattingRow, which reads the new TipoDia from mdtDatos to
                ' recolour the cell.
                Me.Grid.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colours each day cell of a record row, first with the style "FMT" plus the shift id. Festivo
    ''' and Vacacion days override it with that style suffixed "F" or "V", or with the plain
    ''' "Festivo" or "Vacacion" style when the cell is empty. For example, shift "N" on a holiday
    ''' gets "FMTNF". Each cell filters mdtDatos through its own DataView.
    ''' </summary>
    Private Sub Grid_FormattinRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            Dim mDatacolumn As DataColumn
            For Each mDatacolumn In mdtGrid.Columns
                If Not mDatacolumn.ColumnName = "IDOperario" And _
                   Not mDatacolumn.ColumnName = "DescOperario" Then

                    'Pintar operarios
                    If IsNumeric(mDatacolumn.ColumnName) Then
                        If Length(e.Row.Cells(mDatacolumn.ColumnName).Value) > 0 Then
                            e.Row.Cells(mDatacolumn.ColumnName).FormatStyle = Me.Grid.FormatStyles.Item("FMT" & e.Row.Cells(mDatacolumn.ColumnName).Value)
                        End If

                        Dim mFilter As New Filter
                        mFilter.Add(New StringFilterItem("IDOperario", e.Row.Cells("IDOperario").Value))
                        mFilter.Add(New DateFilterItem("Fecha", New Date(cboAño.Value, cboMes.Value, CInt(mDatacolumn.ColumnName))))

                        Dim mDataView As New DataView(mdtDatos, mFilter.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                        'Pintar Festivos y Vacaciones
                        If mDataView.Count > 0 Then
                            If mDataView(0).Item("TipoDia") = TipoDia.Festivo Then
                                If Length(e.Row.Cells(mDatacolumn.ColumnName).Value) > 0 Then
                                    e.Row.Cells(mDatacolumn.ColumnName).FormatStyle = Me.Grid.FormatStyles.Item("FMT" & e.Row.Cells(mDatacolumn.ColumnName).Value & "F")
                                Else
                                    e.Row.Cells(mDatacolumn.ColumnName).FormatStyle = Me.Grid.FormatStyles.Item("Festivo")
                                End If
                            ElseIf mDataView(0).Item("TipoDia") = TipoDia.Vacacion Then
                                If Length(e.Row.Cells(mDatacolumn.ColumnName).Value) > 0 Then
                                    e.Row.Cells(mDatacolumn.ColumnName).FormatStyle = Me.Grid.FormatStyles.Item("FMT" & e.Row.Cells(mDatacolumn.ColumnName).Value & "V")
                                Else
                                    e.Row.Cells(mDatacolumn.ColumnName).FormatStyle = Me.Grid.FormatStyles.Item("Vacacion")
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' On a right-click over a cell, records the day when the column caption is numeric and shows
    ''' the day-type menu. The captured day is cleared again after the menu call.
    ''' </summary>
    Private Sub Grid_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim mIDCharge As Janus.Windows.GridEX.GridArea

            mIDCharge = Me.Grid.HitTest(e.X, e.Y)

            If mIDCharge = Janus.Windows.GridEX.GridArea.Cell Or mIDCharge = Janus.Windows.GridEX.GridArea.Cards Then
                Dim mColumn As Janus.Windows.GridEX.GridEXColumn

                mColumn = Me.Grid.ColumnFromPoint()
                If IsNumeric(mColumn.Caption) Then
                    mColumnKeyMouseDown = mColumn.Caption
                    MiContextMenu.Show()
                End If
            End If
            mColumnKeyMouseDown = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Copies the value chosen in a day cell into the matching calendar row of mdtDatos, which is
    ''' what F9 saves; mdtGrid only holds the displayed copy. Only day columns are editable, so the
    ''' column key converts to a day number. If no calendar row matches, nothing is stored, yet both
    ''' commands are still enabled.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Dim mFilter As New Filter
        mFilter.Add(New StringFilterItem("IDOperario", Me.Grid.Value("IDOperario")))
        mFilter.Add(New StringFilterItem("Fecha", New Date(cboAño.Value, cboMes.Value, CInt(e.Column.Key))))

        Dim mDataView As New DataView(mdtDatos)
        mDataView.RowFilter = mFilter.Compose(New AdoFilterComposer)

        If mDataView.Count > 0 Then
            mDataView.Item(0).Row("IDTipoTurno") = e.Value
        End If
        cmdCancelar.Enabled = Janus.Windows.UI.InheritableBoolean.True
        cmAceptar.Enabled = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F9 saves and F10 discards. Both disable the commands, which clears the unsaved flag.
        ' Other keys go to the base form.
        If keyData = Keys.F9 Or keyData = Keys.F10 Then
            cmdCancelar.Enabled = Janus.Windows.UI.InheritableBoolean.False
            cmAceptar.Enabled = Janus.Windows.UI.InheritableBoolean.False

            Select Case keyData
                Case Keys.F9
                    Dim mDt As DataTable
                    ' mdtDatos is Nothing until the first filter runs, so there may be nothing to
                    ' save.
                    If Not mdtDatos Is Nothing Then mDt = mdtDatos.GetChanges

                    If Not mDt Is Nothing AndAlso mDt.Rows.Count > 0 Then
                        Dim mBTurnos As New Cyrinex.Expertis.Business.General.CalendarioOperario
                        mBTurnos.Update(mDt)
                        ' AcceptChanges after the update stops the same rows from being sent again
                        ' on the next save.
                        mdtDatos.AcceptChanges()
                    End If

                Case Keys.F10
                    ' Reloading replaces mdtDatos from the store and drops unsaved edits. Existing
                    ' grid rows are overwritten in place.
                    CargarDatos()
            End Select
        Else
            Return MyBase.ProcessDialogKey(keyData)
        End If
    End Function

    ''' <summary>
    ''' Because MyBase.OnClosing is not called, the base form's closing handling never runs for this
    ''' form.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        'Se anula porque se capta el evento onclosing de form
        ' y se cancela la ventana
    End Sub

End Class
