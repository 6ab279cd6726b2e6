' Lets the user edit a grid's format conditions, sort keys and groups, and applies them to mGrid.
' Conditions are edited in the tempConditions list shown in jsgConditions: selecting a row sets
' ActiveCondition, OnActiveConditionChanged copies that condition into the editor controls, and
' GetConditionValues must return True before the user may leave a row, add a condition or close
' with OK. On an OK close, tempConditions replace mGrid's FormatConditions. Sorting and grouping
' each use five cascading combo slots: LoadOrders and LoadGroups fill them from mGrid, and
' CreateSortKeys and CreateGroups turn them back into keys or groups on a given grid.
#Region " Imports "

Imports Janus.Windows.EditControls
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.DataInterpreter

#End Region

Partial Public Class GridConfig
    Inherits System.Windows.Forms.Form

#Region " Controls "

#End Region

#Region " Private Members "

#Region " Members - Sort/Group "
#End Region

#Region " Members - Conditions "
#End Region

#End Region

#Region " Conditions (Formats) Functions "

#Region " Private Properties "

    ' ActiveCondition stands also in GridConfig.2.vb, whose setter first writes the edited
    ' values back into the condition being left; that copy is the one built.
#If False Then
    Private Property ActiveCondition() As GridEXFormatCondition
        Get
            Return Me.mActiveCondition
        End Get
        Set(ByVal Value As GridEXFormatCondition)
            If Me.mActiveCondition IsNot Value Then
                Me.mActiveCondition = Value
                Me.OnActiveConditionChanged()
            End If
        End Set
    End Property
#End If

#End Region

#Region " Private Member Functions "

    ''' <summary>
    ''' Copies mActiveCondition into the editor controls, so the editors always show the condition
    ''' held in the field. Callers must assign the field (or the property) first and then call this.
    ''' With no condition, the three editor groups are disabled and every field is blanked, so no
    ''' leftover values remain that could be read as the state of a condition.
    ''' </summary>
    Private Sub OnActiveConditionChanged()
        If (Me.mActiveCondition Is Nothing) Then
            Me.excConditionName.Group.Enabled = False
            Me.excConditionCriteria.Group.Enabled = False
            Me.excAppearance.Group.Enabled = False
            Me.txtConditionName.Text = ""
            Me.cboFields.SelectedItem = Nothing
            Me.cboCondition.SelectedValue = Nothing
            Me.txtValue1.Text = ""
            Me.txtValue2.Text = ""
            Me.btnBackColor.SelectedColor = System.Drawing.Color.Empty
            Me.btnForeColor.SelectedColor = System.Drawing.Color.Empty
            ' Indeterminate marks the font flags as "no condition" rather than as an explicit on
            ' or off.
            Me.chkBold.CheckState = CheckState.Indeterminate
            Me.chkItalic.CheckState = CheckState.Indeterminate
            Me.chkUnderline.CheckState = CheckState.Indeterminate
            Me.chkStrikeout.CheckState = CheckState.Indeterminate
        Else
            Me.excConditionName.Group.Enabled = True
            Me.excConditionCriteria.Group.Enabled = True
            Me.excAppearance.Group.Enabled = True
            Me.txtConditionName.Text = Me.mActiveCondition.Key

            ' en casos que el csp no tenga ningúm campo asignado de la condicion
            ' la interface no crashea.
            If Me.mActiveCondition.Column Is Nothing Then
                Me.cboFields.SelectedIndex = -1
            Else
                Me.cboFields.SelectedValue = Me.mActiveCondition.Column
            End If

            Me.cboCondition.SelectedValue = Me.mActiveCondition.ConditionOperator
            ' Concatenating with "" turns a Nothing value into an empty string, so a condition
            ' with no first or second value shows a blank box.
            Me.txtValue1.Text = Me.mActiveCondition.Value1 & ""
            Me.txtValue2.Text = Me.mActiveCondition.Value2 & ""

            Me.btnBackColor.SelectedColor = Me.mActiveCondition.FormatStyle.BackColor
            Me.btnForeColor.SelectedColor = Me.mActiveCondition.FormatStyle.ForeColor
            Me.chkBold.BindableValue = Me.mActiveCondition.FormatStyle.FontBold
            Me.chkItalic.BindableValue = Me.mActiveCondition.FormatStyle.FontItalic
            Me.chkUnderline.BindableValue = Me.mActiveCondition.FormatStyle.FontUnderline
            Me.chkStrikeout.BindableValue = Me.mActiveCondition.FormatStyle.FontStrikeout
        End If
    End Sub

#End Region

#Region " Event Handlers "

    'Descripcion: UI, configuracion del Grid sin repercusion en el Servidor.

#Region " Sort / Group "

    ''' <summary>
    ''' Reads the operator value as an integer and decides whether the second value box applies. A
    ''' Nothing selection, for example while the combo is being cleared, leaves the controls as they
    ''' are.
    ''' </summary>
    Private Sub cboCondition_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCondition.SelectedIndexChanged
        If Not Me.cboCondition.SelectedValue Is Nothing Then
            Select Case CInt(Me.cboCondition.SelectedValue)
                ' Only operator values 6 and 7 take a second value. For any other operator, the
                ' second box is emptied as well as disabled, so no stale second value stays in the
                ' form.
                Case 6, 7
                    Me.txtValue2.Enabled = True
                    Me.lblValue2.Enabled = True
                    Me.mTwoValues = True
                Case Else
                    Me.txtValue2.Text = ""
                    Me.txtValue2.Enabled = False
                    Me.lblValue2.Enabled = False
                    Me.mTwoValues = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds a new condition only when GetConditionValues accepts the current edits. A failed check
    ''' leaves the list unchanged and keeps the user on the invalid row.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        If Me.GetConditionValues Then

            Dim condition As New GridEXFormatCondition()
            condition.Key = "Sin título"
            tempConditions.Add(condition)

            Me.jsgConditions.Refetch()
            ' Row is zero-based, so the new last row is RecordCount - 1. For example, three
            ' conditions plus the new one give RecordCount 4 and Row 3. Moving the row raises
            ' SelectionChanged, which makes the new condition active.
            Me.jsgConditions.Row = Me.jsgConditions.RecordCount - 1
            Me.jsgConditions.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletion is only possible through this button. The grid's AllowDelete is switched on just
    ''' for the Delete call and switched off again straight afterwards.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.jsgConditions.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        ' The field is cleared directly, not through the property, so no property logic runs for
        ' the condition about to be removed. The editors are blanked before the row goes.
        Me.mActiveCondition = Nothing
        Me.OnActiveConditionChanged()
        Me.jsgConditions.Delete()
        Me.jsgConditions.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Every change to the name box is written straight into the active condition's Key. This also
    ''' fires when OnActiveConditionChanged loads the name, and then it only writes back the same
    ''' Key. With no active condition the change goes nowhere.
    ''' </summary>
    Private Sub txtConditionName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConditionName.TextChanged
        If Not Me.mActiveCondition Is Nothing Then
            Me.ActiveCondition.Key = Me.txtConditionName.Text
            ' Refresh redraws the list so that the row shows the new name while the user types.
            Me.jsgConditions.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Copies a name typed directly into the grid's clmName cell into the name box. Through
    ''' TextChanged, the name then lands in the condition's Key.
    ''' </summary>
    Private Sub jsgConditions_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsgConditions.UpdatingRecord
        Dim Row As GridEXRow = Me.jsgConditions.GetRow
        Me.txtConditionName.Text = CStr(Row.Cells("clmName").Value)
    End Sub


    ''' <summary>
    ''' Keeps the user on the current row while its edits fail validation.
    ''' </summary>
    Private Sub jsgConditions_CurrentCellChanging(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.CurrentCellChangingEventArgs) Handles jsgConditions.CurrentCellChanging
        ' Because AndAlso short-circuits, GetConditionValues only runs for a real move between two
        ' valid rows. For example, going from row 2 to row 4 validates, while clicking another
        ' cell in row 2 does not.
        If Not (e.Row Is Nothing) AndAlso Me.jsgConditions.Row >= 0 _
        AndAlso Not e.Row.Position = Me.jsgConditions.Row _
        AndAlso Not Me.GetConditionValues() Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Each record row carries its GridEXFormatCondition as DataRow. Setting the property, not the
    ''' field, makes the editors follow the selection. If no row is selected, the editors are
    ''' cleared.
    ''' </summary>
    Private Sub jsgConditions_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgConditions.SelectionChanged
        Dim Row As GridEXRow = Me.jsgConditions.GetRow
        If Not IsNothing(Row) Then
            Me.ActiveCondition = CType(Row.DataRow, GridEXFormatCondition)
        Else
            Me.ActiveCondition = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Gives each condition's row that condition's own formatting, so the list previews how the
    ''' condition will look. Header, group and other non-record rows are skipped, because their
    ''' DataRow is not a condition.
    ''' </summary>
    Private Sub jsgConditions_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jsgConditions.FormattingRow

        If Not e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            Exit Sub
        End If
        Dim FormattedRow As GridEXRow = e.Row
        Dim Condition As GridEXFormatCondition = CType(FormattedRow.DataRow, GridEXFormatCondition)
        ' The row gets a new GridEXFormatStyle built from the condition's style instead of the
        ' condition's own style object.
        e.Row.RowStyle = New GridEXFormatStyle(Condition.FormatStyle)
    End Sub

    ''' <summary>
    ''' Only an OK result applies the conditions. Any other dialog result closes the form and leaves
    ''' mGrid's conditions untouched.
    ''' </summary>
    Private Sub FormatsForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.DialogResult = DialogResult.OK Then
            ' If the edits fail validation, the close is cancelled so the user can correct them.
            If GetConditionValues Then

                ' The grid's conditions are cleared first and then refilled, so they end up
                ' exactly matching tempConditions in list order.
                Me.mGrid.RootTable.FormatConditions.Clear()
                For Each condition As GridEXFormatCondition In Me.tempConditions
                    Me.mGrid.RootTable.FormatConditions.Add(condition)
                Next
            Else
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

#Region " Sort "

    ''' <summary>
    ''' Fills all five sort combos first, because SetSortKey can only select items that are already
    ''' listed. It then restores mGrid's existing sort keys into slots 0 to 4 in order. Any keys
    ''' after the fifth are not shown.
    ''' </summary>
    Public Sub LoadOrders()

        FillSortColumnList(cboSortColumn0)
        FillSortColumnList(cboSortColumn1)
        FillSortColumnList(cboSortColumn2)
        FillSortColumnList(cboSortColumn3)
        FillSortColumnList(cboSortColumn4)

        Dim SortKeys As GridEXSortKeyCollection = Me.mGrid.RootTable.SortKeys

        ' With no sort keys, slot 0 is set to "(None)", ascending. Through its change handler,
        ' this also disables slot 1.
        If (SortKeys.Count = 0) Then
            SetSortKey(Nothing, True, cboSortColumn0, optSortAscending0, optSortDescending0)
            Return
        End If

        Dim SortKey As GridEXSortKey
        If SortKeys.Count >= 1 Then
            SortKey = SortKeys(0)
            SetSortKey(SortKey.Column, (SortKey.SortOrder = SortOrder.Ascending), cboSortColumn0, optSortAscending0, optSortDescending0)
        End If
        If SortKeys.Count >= 2 Then
            SortKey = SortKeys(1)
            SetSortKey(SortKey.Column, (SortKey.SortOrder = SortOrder.Ascending), cboSortColumn1, optSortAscending1, optSortDescending1)
        End If
        If SortKeys.Count >= 3 Then
            SortKey = SortKeys(2)
            SetSortKey(SortKey.Column, (SortKey.SortOrder = SortOrder.Ascending), cboSortColumn2, optSortAscending2, optSortDescending2)
        End If
        If SortKeys.Count >= 4 Then
            SortKey = SortKeys(3)
            SetSortKey(SortKey.Column, (SortKey.SortOrder = SortOrder.Ascending), cboSortColumn3, optSortAscending3, optSortDescending3)
        End If
        If SortKeys.Count >= 5 Then
            SortKey = SortKeys(4)
            SetSortKey(SortKey.Column, (SortKey.SortOrder = SortOrder.Ascending), cboSortColumn4, optSortAscending4, optSortDescending4)
        End If
    End Sub

    ''' <summary>
    ''' Counts the slots up to and including the last slot with a real column, because index 0 is
    ''' always "(None)". For example, slots 0 and 1 chosen and slot 2 at "(None)" give a count of 2.
    ''' </summary>
    Private Sub CreateSortKeys(ByVal grid As GridEX)
        Dim count As Integer
        If Me.cboSortColumn4.SelectedIndex > 0 Then
            count = 5
        ElseIf Me.cboSortColumn3.SelectedIndex > 0 Then
            count = 4
        ElseIf Me.cboSortColumn2.SelectedIndex > 0 Then
            count = 3
        ElseIf Me.cboSortColumn1.SelectedIndex > 0 Then
            count = 2
        ElseIf Me.cboSortColumn0.SelectedIndex > 0 Then
            count = 1
        Else
            count = 0
        End If

        ' VB declares arrays by their upper bound. A count of 0 gives an empty array,
        ' SortKeys(-1), and AddRange then adds nothing.
        Dim SortKeys(count - 1) As GridEXSortKey
        If count > 0 Then
            SortKeys(0) = CreateSortKey(DirectCast(Me.cboSortColumn0.SelectedItem.Value, GridEXColumn), Me.optSortAscending0.Checked)
        End If
        If count > 1 Then
            SortKeys(1) = CreateSortKey(DirectCast(Me.cboSortColumn1.SelectedItem.Value, GridEXColumn), Me.optSortAscending1.Checked)
        End If
        If count > 2 Then
            SortKeys(2) = CreateSortKey(DirectCast(Me.cboSortColumn2.SelectedItem.Value, GridEXColumn), Me.optSortAscending2.Checked)
        End If
        If count > 3 Then
            SortKeys(3) = CreateSortKey(DirectCast(Me.cboSortColumn3.SelectedItem.Value, GridEXColumn), Me.optSortAscending3.Checked)
        End If
        If count > 4 Then
            SortKeys(4) = CreateSortKey(DirectCast(Me.cboSortColumn4.SelectedItem.Value, GridEXColumn), Me.optSortAscending4.Checked)
        End If

        ' AddRange appends without clearing the collection first. A caller wanting these keys to
        ' replace the grid's current ones must clear SortKeys beforehand.
        grid.RootTable.SortKeys.AddRange(SortKeys)
    End Sub

    Private Function CreateSortKey(ByVal column As GridEXColumn, ByVal ascending As Boolean) As GridEXSortKey
        Dim key As New GridEXSortKey
        key.Column = column
        ' Only descending is set explicitly. An ascending key keeps the order that a new
        ' GridEXSortKey starts with.
        If Not ascending Then
            key.SortOrder = SortOrder.Descending
        End If

        Return key
    End Function

    ''' <summary>
    ''' Rebuilds a sort combo from scratch. Index 0 is always "(None)" with a Nothing value, which
    ''' the SelectedIndex &gt; 0 checks elsewhere rely on.
    ''' </summary>
    Private Sub FillSortColumnList(ByVal combo As UIComboBox)
        combo.Items.Clear()
        combo.Items.Add("(None)", Nothing)
        ' Lists the visible columns alphabetically by caption, and only those whose AllowSort is
        ' set.
        For Each column As GridEXColumn In GetVisibleColumns.OrderBy(Function(c) c.Caption)
            If column.AllowSort Then combo.Items.Add(column.Caption, column)
        Next
    End Sub

    ''' <summary>
    ''' Selects a column in a sort combo and sets the matching direction button. A Nothing column
    ''' selects "(None)".
    ''' </summary>
    Private Sub SetSortKey(ByVal column As GridEXColumn, ByVal ascending As Boolean, ByVal combo As UIComboBox, ByVal optAscending As UIRadioButton, ByVal optDescending As UIRadioButton)
        If (column Is Nothing) Then
            combo.SelectedIndex = 0
        Else
            ' Items are matched by object identity. A column that is not in the list, for example
            ' one that does not allow sorting, leaves the combo's selection unchanged.
            For Each item As UIComboBoxItem In combo.Items
                If (item.Value Is column) Then
                    combo.SelectedItem = item
                    Exit For
                End If
            Next
        End If
        If ascending Then optAscending.Checked = True Else optDescending.Checked = True
    End Sub

    ''' <summary>
    ''' Keeps the sort slots contiguous. Choosing "(None)" disables this slot's direction buttons
    ''' and resets and disables the next slot, and that slot's own handler then passes the reset
    ''' further down. Choosing a column enables the next slot.
    ''' </summary>
    Private Sub cboSortColumn0_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSortColumn0.SelectedItemChanged
        If Me.cboSortColumn0.SelectedIndex = 0 Then
            Me.optSortAscending0.Enabled = False
            Me.optSortDescending0.Enabled = False
            Me.cboSortColumn1.SelectedIndex = 0
            Me.cboSortColumn1.Enabled = False
        Else
            Me.optSortAscending0.Enabled = True
            Me.optSortDescending0.Enabled = True
            Me.cboSortColumn1.Enabled = True
            ' A combo that has never had a selection has index -1. Setting it to 0 makes the newly
            ' enabled slot show "(None)" instead of a blank.
            If Me.cboSortColumn1.SelectedIndex = -1 Then
                Me.cboSortColumn1.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the slot 0 handler, one slot further on.
    ''' </summary>
    Private Sub cboSortColumn1_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSortColumn1.SelectedItemChanged
        If Me.cboSortColumn1.SelectedIndex = 0 Then
            Me.optSortAscending1.Enabled = False
            Me.optSortDescending1.Enabled = False
            Me.cboSortColumn2.SelectedIndex = 0
            Me.cboSortColumn2.Enabled = False
        Else
            Me.optSortAscending1.Enabled = True
            Me.optSortDescending1.Enabled = True
            Me.cboSortColumn2.Enabled = True
            If Me.cboSortColumn2.SelectedIndex = -1 Then
                Me.cboSortColumn2.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the slot 0 handler, for slot 2 and slot 3.
    ''' </summary>
    Private Sub cboSortColumn2_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSortColumn2.SelectedItemChanged
        If Me.cboSortColumn2.SelectedIndex = 0 Then
            Me.optSortAscending2.Enabled = False
            Me.optSortDescending2.Enabled = False
            Me.cboSortColumn3.SelectedIndex = 0
            Me.cboSortColumn3.Enabled = False
        Else
            Me.optSortAscending2.Enabled = True
            Me.optSortDescending2.Enabled = True
            Me.cboSortColumn3.Enabled = True
            If Me.cboSortColumn3.SelectedIndex = -1 Then
                Me.cboSortColumn3.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the slot 0 handler, for slot 3 and slot 4.
    ''' </summary>
    Private Sub cboSortColumn3_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSortColumn3.SelectedItemChanged
        If Me.cboSortColumn3.SelectedIndex = 0 Then
            Me.optSortAscending3.Enabled = False
            Me.optSortDescending3.Enabled = False
            Me.cboSortColumn4.SelectedIndex = 0
            Me.cboSortColumn4.Enabled = False
        Else
            Me.optSortAscending3.Enabled = True
            Me.optSortDescending3.Enabled = True
            Me.cboSortColumn4.Enabled = True
            If Me.cboSortColumn4.SelectedIndex = -1 Then
                Me.cboSortColumn4.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot 4 is the last slot, so only its own direction buttons are switched on or off.
    ''' </summary>
    Private Sub cboSortColumn4_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSortColumn4.SelectedItemChanged
        If Me.cboSortColumn4.SelectedIndex = 0 Then
            Me.optSortAscending4.Enabled = False
            Me.optSortDescending4.Enabled = False
        Else
            Me.optSortAscending4.Enabled = True
            Me.optSortDescending4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Setting slot 0 to "(None)" is enough, because the chained handlers reset every later slot in
    ''' turn.
    ''' </summary>
    Private Sub btnSortClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSortClear.Click
        Me.cboSortColumn0.SelectedIndex = 0
    End Sub

#End Region

#Region " Group "

    ''' <summary>
    ''' Works the same way as LoadOrders, for groups. It also sets the expand or collapse choice
    ''' from mGrid.GroupMode.
    ''' </summary>
    Public Sub LoadGroups()
        ' fill the lists with pickable group columns
        FillColumnList(cboColumn0)
        FillColumnList(cboColumn1)
        FillColumnList(cboColumn2)
        FillColumnList(cboColumn3)
        FillColumnList(cboColumn4)

        ' Index 0 means expanded and index 1 means collapsed. CreateGroups reads the index with
        ' this same mapping.
        Me.cboExpandCollapse.Items.Add("Expandido")
        Me.cboExpandCollapse.Items.Add("Contraido")

        ' Any GroupMode other than Collapsed is shown as expanded.
        If Me.mGrid.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed Then
            Me.cboExpandCollapse.SelectedIndex = 1
        Else
            Me.cboExpandCollapse.SelectedIndex = 0
        End If

        ' recreate first those groups already existing
        Dim Groups As GridEXGroupCollection = Me.mGrid.RootTable.Groups

        If (Groups.Count = 0) Then
            SetGroup(Nothing, True, cboColumn0, optAscending0, optDescending0)
            Return
        End If

        Dim Group As GridEXGroup
        If Groups.Count >= 1 Then
            Group = Groups(0)
            SetGroup(Group.Column, (Group.SortOrder = SortOrder.Ascending), cboColumn0, optAscending0, optDescending0)
        End If
        If Groups.Count >= 2 Then
            Group = Groups(1)
            SetGroup(Group.Column, (Group.SortOrder = SortOrder.Ascending), cboColumn1, optAscending1, optDescending1)
        End If
        If Groups.Count >= 3 Then
            Group = Groups(2)
            SetGroup(Group.Column, (Group.SortOrder = SortOrder.Ascending), cboColumn2, optAscending2, optDescending2)
        End If
        If Groups.Count >= 4 Then
            Group = Groups(3)
            SetGroup(Group.Column, (Group.SortOrder = SortOrder.Ascending), cboColumn3, optAscending3, optDescending3)
        End If
        If Groups.Count >= 5 Then
            Group = Groups(4)
            SetGroup(Group.Column, (Group.SortOrder = SortOrder.Ascending), cboColumn4, optAscending4, optDescending4)
        End If
    End Sub

    ''' <summary>
    ''' Counts the group slots the same way as CreateSortKeys. It also writes the expand or collapse
    ''' choice to the grid before adding the groups.
    ''' </summary>
    Private Sub CreateGroups(ByVal grid As GridEX)
        Dim count As Integer
        If Me.cboColumn4.SelectedIndex > 0 Then
            count = 5
        ElseIf Me.cboColumn3.SelectedIndex > 0 Then
            count = 4
        ElseIf Me.cboColumn2.SelectedIndex > 0 Then
            count = 3
        ElseIf Me.cboColumn1.SelectedIndex > 0 Then
            count = 2
        ElseIf Me.cboColumn0.SelectedIndex > 0 Then
            count = 1
        Else
            count = 0
        End If

        ' A count of 0 gives an empty array, so no groups are added. GroupMode is still set.
        Dim Groups(count - 1) As GridEXGroup
        If count > 0 Then
            Groups(0) = CreateGroup(DirectCast(Me.cboColumn0.SelectedItem.Value, GridEXColumn), Me.optAscending0.Checked)
        End If
        If count > 1 Then
            Groups(1) = CreateGroup(DirectCast(Me.cboColumn1.SelectedItem.Value, GridEXColumn), Me.optAscending1.Checked)
        End If
        If count > 2 Then
            Groups(2) = CreateGroup(DirectCast(Me.cboColumn2.SelectedItem.Value, GridEXColumn), Me.optAscending2.Checked)
        End If
        If count > 3 Then
            Groups(3) = CreateGroup(DirectCast(Me.cboColumn3.SelectedItem.Value, GridEXColumn), Me.optAscending3.Checked)
        End If
        If count > 4 Then
            Groups(4) = CreateGroup(DirectCast(Me.cboColumn4.SelectedItem.Value, GridEXColumn), Me.optAscending4.Checked)
        End If

        ' Only index 0 gives Expanded. Any other index, including -1 when nothing is selected,
        ' gives Collapsed.
        If Me.cboExpandCollapse.SelectedIndex = 0 Then
            grid.GroupMode = Janus.Windows.GridEX.GroupMode.Expanded
        Else
            grid.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        End If

        ' AddRange appends to any groups the grid already has.
        grid.RootTable.Groups.AddRange(Groups)
    End Sub

    ''' <summary>
    ''' Only descending is set explicitly. An ascending group keeps the order that a new GridEXGroup
    ''' starts with.
    ''' </summary>
    Private Function CreateGroup(ByVal column As GridEXColumn, ByVal ascending As Boolean) As GridEXGroup
        Dim Group As New GridEXGroup
        Group.Column = column
        If Not ascending Then
            Group.SortOrder = SortOrder.Descending
        End If

        Return Group
    End Function

    ''' <summary>
    ''' Works the same way as FillSortColumnList, but filters on AllowGroup instead of AllowSort.
    ''' </summary>
    Private Sub FillColumnList(ByVal combo As UIComboBox)
        combo.DisplayMember = "Name"
        combo.Items.Clear()
        combo.Items.Add("(None)", Nothing)
        For Each Column As GridEXColumn In GetVisibleColumns.OrderBy(Function(c) c.Caption)
            If Column.AllowGroup Then
                combo.Items.Add(Column.Caption, Column)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unlike SetSortKey, this selects the column by value through SelectedValue instead of
    ''' searching the items by identity.
    ''' </summary>
    Private Sub SetGroup(ByVal column As GridEXColumn, ByVal ascending As Boolean, ByVal combo As UIComboBox, ByVal optAscending As UIRadioButton, ByVal optDescending As UIRadioButton)
        combo.SelectedValue = column
        If ascending Then
            optAscending.Checked = True
        Else
            optDescending.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the group slots contiguous in the same way as the sort handlers. Slots 0 to 3 react to
    ''' SelectedIndexChanged, and slot 4 reacts to SelectedItemChanged.
    ''' </summary>
    Private Sub cboColumn0_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColumn0.SelectedIndexChanged
        If Me.cboColumn0.SelectedIndex = 0 Then
            Me.optAscending0.Enabled = False
            Me.optDescending0.Enabled = False
            Me.cboColumn1.SelectedIndex = 0
            Me.cboColumn1.Enabled = False
        Else
            Me.optAscending0.Enabled = True
            Me.optDescending0.Enabled = True
            Me.cboColumn1.Enabled = True
            If Me.cboColumn1.SelectedIndex = -1 Then
                Me.cboColumn1.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub cboColumn1_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColumn1.SelectedIndexChanged
        If Me.cboColumn1.SelectedIndex = 0 Then
            Me.optAscending1.Enabled = False
            Me.optDescending1.Enabled = False
            Me.cboColumn2.SelectedIndex = 0
            Me.cboColumn2.Enabled = False
        Else
            Me.optAscending1.Enabled = True
            Me.optDescending1.Enabled = True
            Me.cboColumn2.Enabled = True
            If Me.cboColumn2.SelectedIndex = -1 Then
                Me.cboColumn2.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub cboColumn2_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColumn2.SelectedIndexChanged
        If Me.cboColumn2.SelectedIndex = 0 Then
            Me.optAscending2.Enabled = False
            Me.optDescending2.Enabled = False
            Me.cboColumn3.SelectedIndex = 0
            Me.cboColumn3.Enabled = False
        Else
            Me.optAscending2.Enabled = True
            Me.optDescending2.Enabled = True
            Me.cboColumn3.Enabled = True
            If Me.cboColumn3.SelectedIndex = -1 Then
                Me.cboColumn3.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub cboColumn3_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColumn3.SelectedIndexChanged
        If Me.cboColumn3.SelectedIndex = 0 Then
            Me.optAscending3.Enabled = False
            Me.optDescending3.Enabled = False
            Me.cboColumn4.SelectedIndex = 0
            Me.cboColumn4.Enabled = False
        Else
            Me.optAscending3.Enabled = True
            Me.optDescending3.Enabled = True
            Me.cboColumn4.Enabled = True
            If Me.cboColumn4.SelectedIndex = -1 Then
                Me.cboColumn4.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot 4 is the last group slot, so only its direction buttons are toggled.
    ''' </summary>
    Private Sub cboColumn4_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColumn4.SelectedItemChanged
        If Me.cboColumn4.SelectedIndex = 0 Then
            Me.optAscending4.Enabled = False
            Me.optDescending4.Enabled = False
        Else
            Me.optAscending4.Enabled = True
            Me.optDescending4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Resetting slot 0 clears every group slot through the chained handlers.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.cboColumn0.SelectedIndex = 0
    End Sub

#End Region

    ''' <summary>
    ''' For rows whose NotInGrid cell is nonzero, the Caption cell gets the first style in
    ''' grdHiddenCols.FormatStyles.
    ''' </summary>
    Private Sub grdHiddenCols_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdHiddenCols.FormattingRow
        If (e.Row.Cells("NotInGrid").Value <> 0) Then
            e.Row.Cells("Caption").FormatStyle = Me.grdHiddenCols.FormatStyles(0)
        End If
    End Sub

    ''' <summary>
    ''' Translates the whole form first. The three explorer bar group captions are then set one by
    ''' one through Traslate, passing their Spanish source text.
    ''' </summary>
    Private Sub GridConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExpertisApp.TraslateForm(Me)
        Me.ExplorerBar2.Groups("Group1").Text = ExpertisApp.Traslate("Condiciones de Formato")
        Me.ExplorerBar1.Groups("Group2").Text = ExpertisApp.Traslate("Condición")
        Me.ExplorerBar1.Groups("Group3").Text = ExpertisApp.Traslate("Apariencia")
    End Sub
#End Region

#End Region

End Class
