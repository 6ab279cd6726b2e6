' Implements a dialog that edits an existing grid's column layout and its appearance conditions.
' The constructor builds four DataTables, fills them from the grid's columns and its data source,
' and binds them to the dialog's lists. The move buttons shift selected rows between paired
' tables: visible and hidden, or frozen and free. OK applies only rows still in the Added state,
' which works because FillColumnsList accepts all initial rows as Unchanged. Format conditions are
' edited on clones, and the ActiveCondition setter writes the editor's values back into the
' previous condition before it switches.
Imports Janus.Windows
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Cyrinex.Expertis.Engine.BE
Imports System.Collections.Generic

Partial Public Class GridConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Me.New() runs first so the designer's controls exist before they are filled.
    ''' CreateDataTables must come before FillColumnsList, which writes rows into those tables and
    ''' binds them.
    ''' </summary>
    Public Sub New(ByRef grid As GridBase, ByVal fieldsSecurity As Hashtable)
        Me.New()
        mGrid = grid
        mFieldsSecurity = fieldsSecurity
        CreateDataTables()
        FillColumnsList()
        LoadOrders()
        LoadGroups()
        LoadFormatConditions()
    End Sub

    ''' <summary>
    ''' The visible and hidden tables share the same five fields, so a row can be copied field by
    ''' field when moved between them, including NotInGrid and DataMember. The frozen and free
    ''' tables only carry Caption, Key and Position.
    ''' </summary>
    Private Sub CreateDataTables()

        'Tabla de columnas visibles
        dttVisibleCols = New DataTable
        dttVisibleCols.Columns.Add("Caption", GetType(String))
        dttVisibleCols.Columns.Add("Key", GetType(String))
        dttVisibleCols.Columns.Add("Position", GetType(Integer))
        dttVisibleCols.Columns.Add("NotInGrid", GetType(Boolean))
        dttVisibleCols.Columns.Add("DataMember", GetType(String))

        'Tabla de columnas ocultas
        dttHiddenCols = New DataTable
        dttHiddenCols.Columns.Add("Caption", GetType(String))
        dttHiddenCols.Columns.Add("Key", GetType(String))
        dttHiddenCols.Columns.Add("Position", GetType(Integer))
        dttHiddenCols.Columns.Add("NotInGrid", GetType(Boolean))
        dttHiddenCols.Columns.Add("DataMember", GetType(String))

        'Tabla de columnas congeladas
        dttFrozenCols = New DataTable
        dttFrozenCols.Columns.Add("Caption", GetType(String))
        dttFrozenCols.Columns.Add("Key", GetType(String))
        dttFrozenCols.Columns.Add("Position", GetType(Integer))

        'Tabla de columnas libres
        dttFreeCols = New DataTable
        dttFreeCols.Columns.Add("Caption", GetType(String))
        dttFreeCols.Columns.Add("Key", GetType(String))
        dttFreeCols.Columns.Add("Position", GetType(Integer))

    End Sub

    ''' <summary>
    ''' A missing table, an empty name or an absent key leaves restriction at its default value, so
    ''' the field is kept unless that default equals Denied.
    ''' </summary>
    Private Function GetFieldRestriction(ByVal fieldName As String) As FieldRestriction

        Dim restriction As FieldRestriction

        If Not mFieldsSecurity Is Nothing AndAlso Not String.IsNullOrEmpty(fieldName) Then
            restriction = mFieldsSecurity.Item(fieldName)
        End If

        Return restriction

    End Function

    ''' <summary>
    ''' Built once and cached in mVisibleColumns, so columns added to the grid later are not in the
    ''' list. Columns with an empty caption or a Denied restriction are skipped. The list holds both
    ''' shown and hidden columns, and FillColumnsList splits them by Visible.
    ''' </summary>
    Private Function GetVisibleColumns() As List(Of GridEXColumn)

        Dim columnVis As GridEXColumn
        If mVisibleColumns Is Nothing Then

            mVisibleColumns = New List(Of GridEXColumn)

            For Each columnVis In mGrid.Columns

                If (String.IsNullOrEmpty(columnVis.Caption)) Then
                    Continue For
                End If

                'Si esta restringida no la añado
                Dim restriction As FieldRestriction = Me.GetFieldRestriction(columnVis.DataMember)
                If restriction = FieldRestriction.Denied Then
                    Continue For
                End If

                'Añado solo las visibles
                mVisibleColumns.Add(columnVis)
            Next

        End If

        Return mVisibleColumns

    End Function

    ''' <summary>
    ''' Each cached column lands in exactly one of visible/hidden, by Visible, and in exactly one of
    ''' frozen/free, by Position. For example, with FrozenColumns = 2, positions 0 and 1 go to the
    ''' frozen table and position 2 goes to the free table.
    ''' </summary>
    Private Sub FillColumnsList()

        Dim drFila As DataRow
        For Each columnVis As GridEXColumn In GetVisibleColumns()
            If columnVis.Visible Then
                drFila = dttVisibleCols.NewRow
                drFila.Item("Caption") = columnVis.Caption
                drFila.Item("Key") = columnVis.Key
                drFila.Item("Position") = columnVis.Position
                ' Zero stores False in the Boolean column, marking a column that already exists in
                ' the grid. OK only creates columns for rows where this is True.
                drFila.Item("NotInGrid") = 0
                drFila.Item("DataMember") = columnVis.DataMember
                dttVisibleCols.Rows.Add(drFila)
            Else
                drFila = dttHiddenCols.NewRow
                drFila.Item("Caption") = columnVis.Caption
                drFila.Item("Key") = columnVis.Key
                drFila.Item("Position") = columnVis.Position
                drFila.Item("NotInGrid") = 0
                drFila.Item("DataMember") = columnVis.DataMember
                dttHiddenCols.Rows.Add(drFila)
            End If
            If columnVis.Position < mGrid.FrozenColumns Then
                drFila = dttFrozenCols.NewRow
                drFila.Item("Caption") = columnVis.Caption
                drFila.Item("Key") = columnVis.Key
                drFila.Item("Position") = columnVis.Position
                dttFrozenCols.Rows.Add(drFila)
            Else
                drFila = dttFreeCols.NewRow
                drFila.Item("Caption") = columnVis.Caption
                drFila.Item("Key") = columnVis.Key
                drFila.Item("Position") = columnVis.Position
                dttFreeCols.Rows.Add(drFila)
            End If
        Next

        'Cargo los campos ocultos

        If mGrid.DataSource Is Nothing Then
            If TypeOf mGrid Is Grid Then

                Dim objDataEngine As DataEngine

                'Si la grid no esta enganchada a ningun datasource, intento crear uno a partir de un viewname

                'Si no hay datasource se carga con el viewname de la grid
                If (CType(mGrid, Grid).ViewName IsNot Nothing) Then
                    objDataEngine = New DataEngine
                    mdttView = objDataEngine.RetrieveData(CType(mGrid, UI.Grid).ViewName, Nothing, FilterItem.Empty, Nothing, False)
                End If

            End If
        ElseIf TypeOf mGrid.DataSource Is DataTable Then
            mdttView = CType(mGrid.DataSource, DataTable)
        ElseIf TypeOf mGrid.DataSource Is DataView Then
            mdttView = CType(mGrid.DataSource, DataView).Table
        End If
        Dim dr As DataRow
        If (mdttView IsNot Nothing) Then
            For Each column As DataColumn In mdttView.Columns
                'Si esta restringida no la añado
                Dim restriction As FieldRestriction = Me.GetFieldRestriction(column.ColumnName)
                If restriction = FieldRestriction.Denied Then
                    Continue For
                End If

                ' The row filter serves as a lookup by DataMember. A data column "Price" with no
                ' matching row in either table is added to the hidden list with Position -1,
                ' NotInGrid True, and its name as Caption, Key and DataMember.
                dttVisibleCols.DefaultView.RowFilter = "Datamember ='" & column.ColumnName & "'"
                dttHiddenCols.DefaultView.RowFilter = "Datamember ='" & column.ColumnName & "'"

                If dttVisibleCols.DefaultView.Count = 0 AndAlso dttHiddenCols.DefaultView.Count = 0 Then
                    dr = dttHiddenCols.NewRow
                    dr.Item("Caption") = column.ColumnName
                    dr.Item("Key") = column.ColumnName
                    dr.Item("Position") = -1
                    dr.Item("NotInGrid") = 1
                    dr.Item("DataMember") = column.ColumnName
                    dttHiddenCols.Rows.Add(dr)
                End If

            Next
        End If
        ' The filters are cleared before binding; otherwise the lists would show only the last
        ' filtered column.
        dttVisibleCols.DefaultView.RowFilter = String.Empty
        dttHiddenCols.DefaultView.RowFilter = String.Empty

        'Inserto el Datatable en las grids
        grdVisibleCols.DataSource = dttVisibleCols
        grdHiddenCols.DataSource = dttHiddenCols
        grdFrozenCols.DataSource = dttFrozenCols
        grdFreeCols.DataSource = dttFreeCols

        ' Marks every initial row Unchanged. After this, only rows created by the move buttons are
        ' Added, and those are the only ones bttOk_Click applies to the grid.
        dttVisibleCols.AcceptChanges()
        dttHiddenCols.AcceptChanges()
        dttFrozenCols.AcceptChanges()
        dttFreeCols.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Each selected hidden row is copied into the visible table as a new Added row. The originals
    ''' are removed only after the loop, so removing them cannot shift SelectedItems while it is
    ''' being read. An empty selection leaves the array Nothing and skips removal.
    ''' </summary>
    Private Sub bttShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttShow.Click

        Dim arrRowsGrdHiddenCols() As DataRow = Nothing
        Dim drFila As DataRow
        Dim SeleccionadaHidden As GridEXSelectedItem
        Dim indice As Integer
        For indice = 0 To grdHiddenCols.SelectedItems.Count - 1
            SeleccionadaHidden = grdHiddenCols.SelectedItems(indice)
            drFila = dttVisibleCols.NewRow
            drFila.Item("Caption") = SeleccionadaHidden.GetRow.Cells.Item("Caption").Value
            drFila.Item("Key") = SeleccionadaHidden.GetRow.Cells.Item("Key").Value
            drFila.Item("Position") = SeleccionadaHidden.GetRow.Cells.Item("Position").Value
            drFila.Item("Datamember") = SeleccionadaHidden.GetRow.Cells.Item("Datamember").Value
            drFila.Item("NotInGrid") = SeleccionadaHidden.GetRow.Cells.Item("NotInGrid").Value
            dttVisibleCols.Rows.Add(drFila)
            ' The array grows by one slot each iteration so that it holds indice + 1 source rows.
            ReDim Preserve arrRowsGrdHiddenCols(indice)
            arrRowsGrdHiddenCols.SetValue(SeleccionadaHidden.GetRow.DataRow.row, indice)
        Next indice

        Dim idx As Integer

        If arrRowsGrdHiddenCols IsNot Nothing Then
            For idx = 0 To arrRowsGrdHiddenCols.Length - 1
                ' Rows.Remove detaches the row outright rather than marking it Deleted, so OK
                ' never sees it. Moving a column back later creates a fresh Added row in the
                ' original table.
                dttHiddenCols.Rows.Remove(CType(arrRowsGrdHiddenCols.GetValue(idx), DataRow))
            Next idx
        End If

        ' Refetch makes the source list drop the removed rows; the target is rebound so it shows
        ' the added ones.
        grdHiddenCols.Refetch()
        grdVisibleCols.DataSource = dttVisibleCols

    End Sub

    ''' <summary>
    ''' Mirror of bttShow_Click: selected visible rows are copied into the hidden table as Added
    ''' rows, then removed from the visible table.
    ''' </summary>
    Private Sub bttHidden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttHidden.Click

        Dim arrRowsGrdVisibleCols() As DataRow = Nothing
        Dim drFila As DataRow
        Dim SeleccionadaVisible As GridEXSelectedItem
        Dim indice As Integer
        For indice = 0 To grdVisibleCols.SelectedItems.Count - 1
            SeleccionadaVisible = grdVisibleCols.SelectedItems(indice)
            drFila = dttHiddenCols.NewRow
            drFila.Item("Caption") = SeleccionadaVisible.GetRow.Cells.Item("Caption").Value
            drFila.Item("Key") = SeleccionadaVisible.GetRow.Cells.Item("Key").Value
            drFila.Item("Position") = SeleccionadaVisible.GetRow.Cells.Item("Position").Value
            drFila.Item("Datamember") = SeleccionadaVisible.GetRow.Cells.Item("Datamember").Value
            drFila.Item("NotInGrid") = SeleccionadaVisible.GetRow.Cells.Item("NotInGrid").Value
            dttHiddenCols.Rows.Add(drFila)
            ReDim Preserve arrRowsGrdVisibleCols(indice)
            arrRowsGrdVisibleCols.SetValue(SeleccionadaVisible.GetRow.DataRow.row, indice)
        Next indice

        Dim idx As Integer
        If arrRowsGrdVisibleCols IsNot Nothing Then
            For idx = 0 To arrRowsGrdVisibleCols.Length - 1
                dttVisibleCols.Rows.Remove(CType(arrRowsGrdVisibleCols.GetValue(idx), DataRow))
            Next idx
        End If

        grdVisibleCols.Refetch()
        grdHiddenCols.DataSource = dttHiddenCols

    End Sub

    ''' <summary>
    ''' Walks each of the four tables and acts only on Added rows, which are the ones moved in this
    ''' session. For a visible row with NotInGrid True, a grid column is created from the type of
    ''' the matching mdttView column: Boolean gets a checkbox, Date gets a calendar combo, and
    ''' anything else gets a text box.
    ''' </summary>
    Private Sub bttOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttOk.Click

        Dim drFila As DataRow
        Dim col As GridEXColumn

        For Each drFila In dttVisibleCols.Rows
            If (drFila.RowState = DataRowState.Added) Then
                If (drFila.Item("NotInGrid") = True) Then
                    'Añado la columna
                    Dim dc As DataColumn = Me.mdttView.Columns(drFila.Item("Datamember"))
                    If dc.DataType Is GetType(Boolean) Then
                        col = mGrid.Columns.Add(drFila.Item("Datamember"), ColumnType.CheckBox, EditType.CheckBox)
                    ElseIf dc.DataType Is GetType(Date) Then
                        col = mGrid.Columns.Add(drFila.Item("Datamember"), ColumnType.Text, EditType.CalendarCombo)
                    Else
                        col = mGrid.Columns.Add(drFila.Item("Datamember"), ColumnType.Text, EditType.TextBox)
                    End If

                    col.Caption = drFila.Item("Caption")

                    ' Decimal and Double columns are right-aligned with TextAlignment.Far.
                    If dc.DataType Is GetType(Decimal) OrElse dc.DataType Is GetType(Double) Then
                        col.CellStyle.TextAlignment = TextAlignment.Far
                    End If

                End If

                ' For columns created above, Key equals the data column name, the same string
                ' passed to Columns.Add, so this lookup finds the new column.
                mGrid.Columns.Item(drFila.Item("Key")).Visible = True
            End If
        Next

        ' Rows with NotInGrid True are skipped, since such data columns have no grid column to
        ' hide.
        For Each drFila In dttHiddenCols.Rows
            If (drFila.RowState = DataRowState.Added) AndAlso Not CBool(drFila.Item("NotInGrid")) Then
                mGrid.Columns.Item(drFila.Item("Key")).Visible = False
            End If
        Next

        ' Frozen moves are applied before free moves, each by column Key through the grid's own
        ' methods.
        For Each drFila In dttFrozenCols.Rows
            If (drFila.RowState = DataRowState.Added) Then
                mGrid.FrozenColumn(drFila.Item("Key"))
            End If
        Next

        For Each drFila In dttFreeCols.Rows
            If (drFila.RowState = DataRowState.Added) Then
                mGrid.FreeColumn(drFila.Item("Key"))
            End If
        Next

        'Reordeno las Sortkeys
        mGrid.RootTable.SortKeys.Clear()
        ' Sort keys and groups are cleared before CreateSortKeys and CreateGroups run, so the
        ' rebuilt lists replace the old ones instead of adding to them.
        Me.CreateSortKeys(mGrid)
        mGrid.RootTable.Groups.Clear()
        Me.CreateGroups(mGrid)

    End Sub

    ''' <summary>
    ''' Switches the visible list's first sort key between Caption and Position. This needs the list
    ''' to have at least one sort key at index 0.
    ''' </summary>
    Private Sub UiRVColumn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiRVColumn.CheckedChanged

        If UiRVColumn.Checked Then
            grdVisibleCols.RootTable.SortKeys.Item(0).Column = grdVisibleCols.RootTable.Columns("Caption")
        Else
            grdVisibleCols.RootTable.SortKeys.Item(0).Column = grdVisibleCols.RootTable.Columns("Position")
        End If

    End Sub

    ''' <summary>
    ''' Same switch for the hidden list's first sort key.
    ''' </summary>
    Private Sub uirHColumn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uirHColumn.CheckedChanged

        If uirHColumn.Checked Then
            grdHiddenCols.RootTable.SortKeys.Item(0).Column = grdHiddenCols.RootTable.Columns("Caption")
        Else
            grdHiddenCols.RootTable.SortKeys.Item(0).Column = grdHiddenCols.RootTable.Columns("Position")
        End If

    End Sub


    ''' <summary>
    ''' Moves the selected free rows into the frozen table as Added rows, copying only the three
    ''' fields those tables share. The originals are removed after the loop, as in bttShow_Click.
    ''' </summary>
    Private Sub bttFrozen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttFrozen.Click


        Dim arrRowsGrdFreeCols() As DataRow = Nothing
        Dim drFila As DataRow
        Dim SeleccionadaFree As GridEXSelectedItem
        Dim indice As Integer
        For indice = 0 To grdFreeCols.SelectedItems.Count - 1
            SeleccionadaFree = grdFreeCols.SelectedItems(indice)
            drFila = dttFrozenCols.NewRow
            drFila.Item("Caption") = SeleccionadaFree.GetRow.Cells.Item("Caption").Value
            drFila.Item("Key") = SeleccionadaFree.GetRow.Cells.Item("Key").Value
            drFila.Item("Position") = SeleccionadaFree.GetRow.Cells.Item("Position").Value
            dttFrozenCols.Rows.Add(drFila)
            ReDim Preserve arrRowsGrdFreeCols(indice)
            arrRowsGrdFreeCols.SetValue(SeleccionadaFree.GetRow.DataRow.row, indice)
        Next indice


        Dim idx As Integer
        If arrRowsGrdFreeCols IsNot Nothing Then
            For idx = 0 To arrRowsGrdFreeCols.Length - 1
                dttFreeCols.Rows.Remove(CType(arrRowsGrdFreeCols.GetValue(idx), DataRow))
            Next idx
        End If

        grdFreeCols.Refetch()
        grdFrozenCols.DataSource = dttFrozenCols

    End Sub

    ''' <summary>
    ''' Reverse of bttFrozen_Click: the selected frozen rows become Added rows in the free table.
    ''' </summary>
    Private Sub bttFree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttFree.Click


        Dim arrRowsGrdFrozenCols() As DataRow = Nothing
        Dim drFila As DataRow
        Dim SeleccionadaFrozen As GridEXSelectedItem
        Dim indice As Integer
        For indice = 0 To grdFrozenCols.SelectedItems.Count - 1
            SeleccionadaFrozen = grdFrozenCols.SelectedItems(indice)
            drFila = dttFreeCols.NewRow
            drFila.Item("Caption") = SeleccionadaFrozen.GetRow.Cells.Item("Caption").Value
            drFila.Item("Key") = SeleccionadaFrozen.GetRow.Cells.Item("Key").Value
            drFila.Item("Position") = SeleccionadaFrozen.GetRow.Cells.Item("Position").Value
            dttFreeCols.Rows.Add(drFila)
            ReDim Preserve arrRowsGrdFrozenCols(indice)
            arrRowsGrdFrozenCols.SetValue(SeleccionadaFrozen.GetRow.DataRow.row, indice)
        Next indice


        Dim idx As Integer
        If arrRowsGrdFrozenCols IsNot Nothing Then
            For idx = 0 To arrRowsGrdFrozenCols.Length - 1
                dttFrozenCols.Rows.Remove(CType(arrRowsGrdFrozenCols.GetValue(idx), DataRow))
            Next idx
        End If

        grdFrozenCols.Refetch()
        grdFreeCols.DataSource = dttFreeCols

    End Sub


#Region "Condiciones de apariencia"

    ''' <summary>
    ''' Each format condition is cloned into tempConditions, so edits affect the copies and not the
    ''' grid's own conditions. The list is bound to jsgConditions with its name and enabled columns
    ''' mapped to Key and Enabled. OnActiveConditionChanged then syncs the editor to the current
    ''' selection.
    ''' </summary>
    Public Sub LoadFormatConditions()

        PopulateCombos()

        'Se clonan las condiciones de apariencia.
        tempConditions = New ArrayList
        Dim clone As GridEXFormatCondition
        For Each gfc As GridEXFormatCondition In mGrid.RootTable.FormatConditions
            clone = gfc.Clone
            tempConditions.Add(clone)
        Next

        Me.jsgConditions.RootTable.Columns("clmName").DataMember = "Key"
        Me.jsgConditions.RootTable.Columns("clmEnabled").DataMember = "Enabled"

        Me.jsgConditions.SetDataBinding(tempConditions, "")

        OnActiveConditionChanged()

    End Sub

    ''' <summary>
    ''' Setting the same instance returns at once. Otherwise the editor's values are first written
    ''' into the outgoing condition, and the switch goes ahead whatever GetConditionValues returns.
    ''' </summary>
    Private Property ActiveCondition() As GridEXFormatCondition
        Get
            Return mActiveCondition
        End Get
        Set(ByVal value As GridEXFormatCondition)
            If value Is mActiveCondition Then Return
            If Not mActiveCondition Is Nothing Then
                Me.GetConditionValues()
            End If
            mActiveCondition = value
            OnActiveConditionChanged()
        End Set
    End Property

    ''' <summary>
    ''' The field combo lists the cached columns sorted by Caption. The operator combo receives
    ''' every ConditionOperator value. Each style checkbox maps checked, unchecked and indeterminate
    ''' to TriState True, False and Default, so its BindableValue can be cast straight to TriState
    ''' in GetConditionValues.
    ''' </summary>
    Private Sub PopulateCombos()
        cboFields.DataSource = GetVisibleColumns.OrderBy(Of String)(Function(x) x.Caption).ToList()
        cboFields.DisplayMember = "Caption"

        Dim condition As Object
        Dim conditions As Array = [Enum].GetValues(GetType(ConditionOperator))
        For Each condition In conditions
            cboCondition.Items.Add(condition)
        Next
        chkBold.IndeterminatedValue = TriState.Default
        chkItalic.IndeterminatedValue = TriState.Default
        chkStrikeout.IndeterminatedValue = TriState.Default
        chkUnderline.IndeterminatedValue = TriState.Default

        chkBold.CheckedValue = TriState.True
        chkItalic.CheckedValue = TriState.True
        chkStrikeout.CheckedValue = TriState.True
        chkUnderline.CheckedValue = TriState.True

        chkBold.UncheckedValue = TriState.False
        chkItalic.UncheckedValue = TriState.False
        chkStrikeout.UncheckedValue = TriState.False
        chkUnderline.UncheckedValue = TriState.False
    End Sub

    ''' <summary>
    ''' Conditions that have a FilterCondition, or no active condition at all, are left untouched
    ''' and return True. Otherwise the value text is converted to the selected column's Type with
    ''' Convert.ChangeType; for example, "12.5" on a Decimal column becomes 12.5 under the current
    ''' culture. A failed conversion shows a message and returns False before the later fields are
    ''' written.
    ''' </summary>
    Private Function GetConditionValues() As Boolean

        If Not mActiveCondition Is Nothing AndAlso mActiveCondition.FilterCondition Is Nothing Then

            If cboFields.SelectedItem Is Nothing Then
                ExpertisApp.GenerateMessage(("Seleccione un campo para la condición"), MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
                cboFields.Focus()
                Return False
            End If
            Dim gc As GridEXColumn = CType(cboFields.SelectedItem.Value, GridEXColumn)

            Try
                Dim value As Object = Convert.ChangeType(Me.txtValue1.Text, gc.Type)
                mActiveCondition.Value1 = value
            Catch ex As Exception
                ExpertisApp.GenerateMessage(("El primer valor de las condiciones de apariencia no es válido"), MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
                txtValue1.Focus()

                ' The caret is placed at the end of the rejected text.
                txtValue1.SelectionStart = txtValue1.Text.Length
                Return False
            End Try

            ' mTwoValues decides whether the second value is parsed or cleared. If Value2 fails,
            ' Value1 has already been stored.
            If mTwoValues Then
                Try
                    Dim value As Object = Convert.ChangeType(Me.txtValue2.Text, gc.Type)
                    mActiveCondition.Value2 = value
                Catch ex As Exception
                    ExpertisApp.GenerateMessage(("El segundo valor de las condiciones de apariencia no es válido"), MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
                    txtValue2.SelectionStart = 0
                    Return False
                End Try
            Else
                mActiveCondition.Value2 = Nothing

            End If

            ' Name, column, operator, colours and font styles are written only after both values
            ' have parsed.
            mActiveCondition.Key = Me.txtConditionName.Text
            mActiveCondition.Column = gc
            mActiveCondition.ConditionOperator = CType(cboCondition.SelectedItem.Value, ConditionOperator)
            mActiveCondition.FormatStyle.BackColor = Me.btnBackColor.SelectedColor
            mActiveCondition.FormatStyle.ForeColor = Me.btnForeColor.SelectedColor
            mActiveCondition.FormatStyle.FontBold = CType(Me.chkBold.BindableValue, TriState)
            mActiveCondition.FormatStyle.FontItalic = CType(Me.chkItalic.BindableValue, TriState)
            mActiveCondition.FormatStyle.FontUnderline = CType(Me.chkUnderline.BindableValue, TriState)
            mActiveCondition.FormatStyle.FontStrikeout = CType(Me.chkStrikeout.BindableValue, TriState)


        End If
        Return True
    End Function


#End Region


End Class
