' Adds a row-marking ("check") mechanism, right-click menus, column formatting, caption
' translation and keyboard handling to a Janus GridEX grid. CreateSelectorColumn adds a selector
' column at position 0 and a hidden "Expertis.CheckValue" column bound to data.
' AddCheckColumnToDataSource gives the data the matching columns and merges back rows kept in
' mCheckTable, so marks survive a reload. A click on the selector or a context-menu command raises
' a cancellable CheckingRecord call, then UpdateCheck writes the state to the data row and to
' CheckTable, and OnLoadingRow restores IsChecked from that data value. The mIsChecking flag stops
' OnCellValueChanged from treating check changes made by the code as user clicks, and Option
' Compare Text makes every string comparison here case-insensitive.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine
Imports System
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.FwStructure
Imports Cyrinex.Expertis.Engine.FwWorkFlow
Imports Janus.Windows.UI.CommandBars
Imports System.Resources
Imports System.Reflection
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Globalization

#End Region


Partial Public Class GridBase
    Inherits Janus.Windows.GridEX.GridEX

#Region " Propiedades "


    ''' <summary>
    ''' Lazily creates an empty Filter on the first read, so the getter never returns Nothing;
    ''' setting Nothing makes the next read create a fresh one.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property Filter() As Cyrinex.Expertis.Engine.Filter Implements ICICheck.Filter
        Get
            If mFilter Is Nothing Then
                mFilter = New Cyrinex.Expertis.Engine.Filter
            End If
            Return CType(mFilter, Cyrinex.Expertis.Engine.Filter)
        End Get
        Set(ByVal value As Cyrinex.Expertis.Engine.Filter)
            mFilter = value
        End Set
    End Property


    ''' <summary>
    ''' Propiedad que obtiene si se quieren hacer los requerys en el grid
    ''' </summary>
    ''' <remarks>Las subclases, pueden no hacer caso a esta propiedad</remarks>
    <Category("Expertis"), _
    DefaultValue(GetType(Boolean), "False")> Public Overridable Property RequeryManually() As Boolean Implements ICICheck.RequeryManually
        Get
            Return mRequeryManually
        End Get
        Set(ByVal value As Boolean)
            mRequeryManually = value
        End Set
    End Property

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Adds one grid column for each CheckField not already in the grid, numbering positions from 2
    ''' so they follow the selector columns at 0 and 1. For example, three new fields get positions
    ''' 2, 3 and 4, while a field already present uses no position. CheckFieldsAdding is raised with
    ''' the collection before the loop so handlers can change it, and CheckFieldsAdded is raised
    ''' after it.
    ''' </summary>
    Private Sub CreateCheckFieldsColumns()
        ' Created once outside the loop and assigned to each new column with IsCheckField True;
        ' OnCellUpdated reads that flag to recognise check-field columns.
        Dim colTag As New GridColumnTag
        If Not CheckFields Is Nothing Then
            Dim colPosition As Integer = 2
            RaiseEvent CheckFieldsAdding(Me.CheckFields)
            For Each oCheckField As CheckField In CheckFields
                If Not Columns.Contains(oCheckField.ColumnName) Then
                    Dim newCol As GridEXColumn = RootTable.Columns.Add(oCheckField.ColumnName)
                    newCol.Position = colPosition
                    newCol.Key = oCheckField.ColumnName
                    newCol.DataMember = oCheckField.ColumnName
                    newCol.Caption = oCheckField.Caption
                    newCol.Visible = True
                    newCol.AllowDrag = False
                    ' Column types other than these four keep the grid's default edit type.
                    Select Case oCheckField.ColumnType
                        Case CheckFieldType.DateTime
                            newCol.EditType = EditType.CalendarDropDown
                        Case CheckFieldType.Numeric
                            newCol.EditType = EditType.TextBox
                            newCol.TextAlignment = TextAlignment.Far
                        Case CheckFieldType.Char
                            newCol.EditType = EditType.TextBox
                            newCol.TextAlignment = TextAlignment.Near
                        Case CheckFieldType.Boolean
                            newCol.EditType = EditType.CheckBox
                            newCol.ColumnType = ColumnType.CheckBox
                            newCol.CheckBoxTriState = False
                    End Select
                    colTag.IsCheckField = True
                    newCol.Tag = colTag
                    ' Each saved layout also gets an entry at the same position and width, so that
                    ' switching layouts keeps the check fields visible. The width is read from the
                    ' grid column added just above.
                    If Not mLayout Is Nothing Then
                        For Each oLayout As GridLayout In mLayout.Layouts
                            Dim colLayout As New ColumnLayout(oCheckField.ColumnName)
                            colLayout.AggregateFunction = Janus.Windows.GridEX.AggregateFunction.None
                            colLayout.Visible = True
                            colLayout.Position = colPosition
                            colLayout.Width = Columns(oCheckField.ColumnName).Width
                            oLayout.Columns.Add(colLayout)
                        Next
                    End If
                    colPosition += 1
                End If
            Next
            RaiseEvent CheckFieldsAdded()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when UseCheck is set and a root table exists. The selector column toggles each
    ''' row's IsChecked, while the hidden bound column holds the stored value that OnLoadingRow
    ''' reads back. FrozenColumns = 1 keeps the selector in view during horizontal scrolling.
    ''' </summary>
    Private Sub CreateSelectorColumn()
        If UseCheck AndAlso Not RootTable Is Nothing Then
            ' A layout saved with the check columns carries them already: they are made anew.
            If RootTable.Columns.Contains("Expertis.Check") Then RootTable.Columns.Remove("Expertis.Check")
            If RootTable.Columns.Contains("Expertis.CheckValue") Then RootTable.Columns.Remove("Expertis.CheckValue")
            Dim selCol As GridEXColumn = RootTable.Columns.Add("Expertis.Check")
            selCol.Position = 0
            selCol.Width = 22
            selCol.ActAsSelector = True
            selCol.AllowRemove = InheritableBoolean.False
            selCol.UseHeaderSelector = False
            selCol.AllowSize = False
            selCol.AllowSort = False
            ' Bound by name, so the data source needs a column of this name, which
            ' AddCheckColumnToDataSource adds.
            selCol = RootTable.Columns.Add("Expertis.CheckValue")
            selCol.Position = 1
            selCol.ColumnType = ColumnType.CheckBox
            selCol.Width = 22
            selCol.DataMember = "Expertis.CheckValue"
            selCol.BoundMode = ColumnBoundMode.Bound
            selCol.Visible = False
            FrozenColumns = 1
        End If
    End Sub

    ''' <summary>
    ''' Returns the table's own primary key when it has one. Otherwise it builds a key from
    ''' mstrKeyField split on semicolons, so "A;B" yields the columns named A and B. With neither,
    ''' it returns the table's empty key array.
    ''' </summary>
    Private Function GetPrimaryKey(ByVal data As DataTable) As DataColumn()
        If data.PrimaryKey Is Nothing OrElse data.PrimaryKey.Length = 0 Then
            If Not mstrKeyField Is Nothing Then
                Dim keyNames As String() = mstrKeyField.Split(";"c)
                Dim keyCols(keyNames.Length - 1) As DataColumn
                For i As Integer = 0 To keyNames.Length - 1
                    keyCols(i) = data.Columns(keyNames(i))
                Next
                Return keyCols
            End If
        End If
        Return data.PrimaryKey
    End Function

    ''' <summary>
    ''' Builds a table of copies of the selected records. Clone copies only the schema, so the cast
    ''' needs DataSource to be a DataTable. The key makes LoadDataRow update a row that is already
    ''' present instead of adding it twice, and True leaves the rows Unchanged. It returns an empty
    ''' table when nothing is selected and Nothing when there is no data source.
    ''' </summary>
    Public Function SelectedRows() As DataTable
        If Not DataSource Is Nothing Then
            Dim result As DataTable = CType(DataSource, DataTable).Clone
            result.PrimaryKey = GetPrimaryKey(result)
            For Each selectedItem As GridEXSelectedItem In SelectedItems
                ' Position -1 is the new-record row, which has no data row to copy.
                If selectedItem.Position <> -1 Then
                    result.LoadDataRow(GetDataRow(selectedItem.GetRow).ItemArray, True)
                End If
            Next
            Return result
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Must run on the data before it is bound, so that the hidden check column finds its data
    ''' column. It does nothing unless CreateSelectorColumn has added that column. The default makes
    ''' new rows start unmarked.
    ''' </summary>
    Public Sub AddCheckColumnToDataSource(ByVal data As DataTable, Optional ByVal formFilter As Cyrinex.Expertis.Engine.Filter = Nothing)
        If RootTable.Columns.Contains("Expertis.CheckValue") Then
            data.Columns.Add("Expertis.CheckValue", GetType(Boolean)).DefaultValue = 0
            If Not CheckFields Is Nothing Then
                For Each oCheckField As CheckField In CheckFields
                    ' A data column that already has the field's name is kept with its own type.
                    If Not data.Columns.Contains(oCheckField.ColumnName) Then
                        Dim newCol As New DataColumn
                        newCol.ColumnName = oCheckField.ColumnName
                        Select Case oCheckField.ColumnType
                            Case CheckFieldType.DateTime
                                newCol.DataType = GetType(DateTime)
                            Case CheckFieldType.Numeric
                                newCol.DataType = GetType(Decimal)
                            Case CheckFieldType.Char
                                newCol.DataType = GetType(String)
                            Case CheckFieldType.Boolean
                                newCol.DataType = GetType(Boolean)

                        End Select
                        data.Columns.Add(newCol)
                    End If
                Next
            End If

            ' Marked rows are loaded into the new data by key: a matching row is updated and a
            ' missing one is added, so it still shows. A form filter, converted to an ADO row
            ' filter, limits which marked rows are restored. The filter is cleared at the end so
            ' that CheckTable's default view is not left filtered.
            If Not mCheckTable Is Nothing Then 'Si hay datos marcados
                data.PrimaryKey = GetPrimaryKey(data)
                If formFilter Is Nothing Then
                    mCheckTable.DefaultView.RowFilter = Nothing
                Else
                    mCheckTable.DefaultView.RowFilter = formFilter.Compose(New AdoFilterComposer)
                End If


                ' Suspends notifications and constraint checks during the bulk load; EndLoadData
                ' re-enables them.
                data.BeginLoadData()
                For i As Integer = 0 To mCheckTable.DefaultView.Count - 1
                    data.LoadDataRow(mCheckTable.DefaultView.Item(i).Row.ItemArray, True)
                Next
                data.EndLoadData()

                mCheckTable.DefaultView.RowFilter = Nothing
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies the grid row's IsChecked into the bound value and upserts the row into CheckTable, so
    ''' that CheckTable ends up holding only marked rows. mIsChecking stays True while the cells
    ''' change, and Finally resets it even when an error is rethrown.
    ''' </summary>
    Private Sub UpdateCheck(ByVal rowPosition As Integer)
        Try
            mIsChecking = True
            Dim grdRowMaster As GridEXRow = GetRow(rowPosition)
            Dim rowView As DataRow = GetDataRow(grdRowMaster)

            Dim rowIsChecked As Boolean = grdRowMaster.IsChecked

            rowView.Item("Expertis.CheckValue") = rowIsChecked

            ' With CheckTable keyed, this returns the existing row for the record or a new one.
            ' Check-field values are then written to both copies.
            Dim rowCheck As DataRow = CheckTable.LoadDataRow(rowView.ItemArray, True)

            If Not CheckFields Is Nothing Then
            For Each check As CheckField In CheckFields
                ' When marking, a field with a LinkField takes that field's current value. When
                ' unmarking, numeric fields go to 0 and date fields to DBNull, while Char and
                ' Boolean fields keep their value.
                If rowIsChecked Then
                    If check.LinkField <> String.Empty Then
                        rowView.Item(check.ColumnName) = rowView.Item(check.LinkField)
                        rowCheck.Item(check.ColumnName) = rowView.Item(check.LinkField)
                    End If
                Else
                    Select Case check.ColumnType
                        Case CheckFieldType.Numeric
                            rowView.Item(check.ColumnName) = 0
                            rowCheck.Item(check.ColumnName) = 0
                        Case CheckFieldType.DateTime
                            rowView.Item(check.ColumnName) = DBNull.Value
                            rowCheck.Item(check.ColumnName) = DBNull.Value
                    End Select
                End If
            Next
            End If
            ' The row was loaded first so that the same keyed row can be found and removed here.
            If rowIsChecked = False Then
                CheckTable.Rows.Remove(rowCheck)
            End If
            mIsChecking = False
        Catch ex As Exception
            Throw
        Finally
            mIsChecking = False
        End Try
    End Sub

    ''' <summary>
    ''' When marks are used on a grid that is not editable, every column except the CheckFields keys
    ''' becomes NoEdit, and then the grid is made editable. As a result, only the check fields
    ''' accept typing. It runs from OnLayoutLoad, so it applies to each layout that is loaded.
    ''' </summary>
    Private Sub DisableColumns()
        If UseCheck And AllowEdit = InheritableBoolean.False Then
            For Each oCol As GridEXColumn In Columns
                If CheckFields Is Nothing OrElse Not CheckFields.Contains(oCol.Key) Then
                    oCol.EditType = EditType.NoEdit
                End If
            Next
            AllowEdit = InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Checks or unchecks the selected records. Only record rows whose state differs from the
    ''' target are processed. The event arguments carry the state before the change, which matches
    ''' OnCellValueChanged. A handler may cancel a row, and cancelled rows are left untouched. The
    ''' count event is raised once after the loop, even when nothing changed.
    ''' </summary>
    Private Sub ContextMenuCheckSelectedRecords(ByVal action As CheckAction)
        Dim checkingData As Boolean = (action = CheckAction.Check)

        For Each selectedItem As GridEXSelectedItem In SelectedItems
            If selectedItem.RowType = RowType.Record AndAlso checkingData <> selectedItem.GetRow.IsChecked Then
                Dim oEvento As CheckingEventArgs
                If action = CheckAction.Check Then
                    oEvento = New CheckingEventArgs(CheckStates.UnChecked, selectedItem.GetRow)
                Else
                    oEvento = New CheckingEventArgs(CheckStates.Checked, selectedItem.GetRow)
                End If
                oEvento.Row.BeginEdit()
                OnCheckingRecord(oEvento)
                oEvento.Row.EndEdit()

                If oEvento.Cancel = False Then
                    Dim grdRowChecked As GridEXRow = selectedItem.GetRow
                    grdRowChecked.IsChecked = checkingData
                    ' Taken before UpdateCheck; it is the same DataRow that UpdateCheck modifies,
                    ' so RecordChecked handlers see the updated values.
                    Dim rowData As DataRow = GetDataRow(grdRowChecked)

                    UpdateCheck(selectedItem.GetRow.Position)

                    If checkingData Then
                        OnRecordChecked(New CheckedEventArgs(CheckStates.Checked, selectedItem.GetRow, rowData))
                    Else
                        OnRecordChecked(New CheckedEventArgs(CheckStates.UnChecked, selectedItem.GetRow, rowData))
                    End If
                End If
            End If

        Next
        OnCheckedRecordsCountChanged(New CheckedRecordsCountEventArgs(CheckedRecordsCount))

    End Sub

    Private Sub CheckSelected_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CheckSelected.Click
        ContextMenuCheckSelectedRecords(CheckAction.Check)
    End Sub

    Private Sub UnCheckSelected_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UnCheckSelected.Click
        ContextMenuCheckSelectedRecords(CheckAction.UnChek)
    End Sub

    Private Sub UnCheckAll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UnCheckAll.Click
        UnCheckAllRecords()
    End Sub

    Private Sub CheckAll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CheckAll.Click
        CheckAllRecords()
    End Sub

    ''' <summary>
    ''' The first click marks the command and shows the checked records. The next click only clears
    ''' the mark and calls nothing.
    ''' </summary>
    Private Sub ShowAllCheckedItems_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowAllCheckedItems.Click
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand = CType(sender, Janus.Windows.UI.CommandBars.UICommand)
        If cmd.Checked = Janus.Windows.UI.InheritableBoolean.False Then
            cmd.Checked = Janus.Windows.UI.InheritableBoolean.True
            ShowAllCheckedRecords()
        Else
            cmd.Checked = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' Moves to the new-record row (Row = -1) and places the cursor on the first visible, editable
    ''' cell in the row's Cells collection. If there is none, Col is left unchanged.
    ''' </summary>
    Public Sub GotoFirstEditableCol()
        If Row <> -1 Then
            Row = -1
        End If
        For Each oCell As GridEXCell In GetRow.Cells
            If oCell.Column.Visible And Not oCell.Column.EditType = EditType.NoEdit Then
                Col = oCell.Column.Position
                Exit Sub
            End If
        Next
    End Sub

    Private Sub SaveLayoutAs_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles SaveLayoutAs.Click
        SaveNewLayout()
    End Sub

    ''' <summary>
    ''' Opens the column configuration dialog modally for this grid, passing m_FieldSecurity.
    ''' </summary>
    Private Sub FormColumns_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles FormColumns.Click
        Dim config As New GridConfig(Me, m_FieldSecurity)
        config.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns the full type name of the hosting form, or Nothing when the grid is not on a form.
    ''' </summary>
    Private Function GetFormFullname() As String
        Dim frm As Form = FindForm()
        If Not frm Is Nothing Then
            Return frm.GetType.FullName
        End If
        Return Nothing
    End Function

    Private Sub SaveGlobalLayoutMenu_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles SaveGlobalLayoutMenu.Click
        SaveGlobalLayout()
    End Sub

    Private Sub RemoveLayoutGlobalMenu_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles RemoveLayoutGlobalMenu.Click
        DeleteGlobalLayout()
    End Sub

    ''' <summary>
    ''' Stores each column's caption under its key the first time the key is seen. Later calls
    ''' therefore translate that stored design text and never an already translated caption. For
    ''' example, a caption "Date" stays stored as "Date" after it has been replaced by its
    ''' translation. The array is rebuilt on each call, with the same index order as Columns.
    ''' </summary>
    Private Sub BuildDesignTexts()
        If Not Columns Is Nothing Then
            _translations = New Cyrinex.Expertis.Engine.TranslationEntry(Columns.Count - 1) {}
            For i As Integer = 0 To Columns.Count - 1
                Dim entry As Cyrinex.Expertis.Engine.TranslationEntry
                If Not _translationsBackingDict.TryGetValue(Columns(i).Key, entry) Then
                    entry = New Cyrinex.Expertis.Engine.TranslationEntry With {.DesignText = Columns(i).Caption}
                    _translationsBackingDict.Add(Columns(i).Key, entry)
                End If
                entry.Translation = ExpertisApp.Traslate(entry.DesignText)
                _translations(i) = entry
            Next
        End If
    End Sub

    ''' <summary>
    ''' Skipped in design mode so that designer captions are not overwritten. It relies on
    ''' _translations(i) matching Columns(i), which BuildDesignTexts has just ensured.
    ''' </summary>
    Public Sub Traslate()
        If Not DesignMode AndAlso Not Columns Is Nothing Then
            BuildDesignTexts()
            For i As Integer = 0 To Columns.Count - 1
                Columns(i).Caption = _translations(i).Translation
            Next
        End If
    End Sub

    ''' <summary>
    ''' Forwards the same arguments, so a DraggingColumnToFilter handler can cancel the drag.
    ''' </summary>
    Private Sub GridBase_DraggingColumn(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionCancelEventArgs) Handles Me.DraggingColumn
        RaiseEvent DraggingColumnToFilter(sender, e)
    End Sub

    ''' <summary>
    ''' Passes the column that OnMouseUp stored as the one under the right-click.
    ''' </summary>
    Private Sub AddColumnToDynamicFilter_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AddColumnToDynamicFilter.Click
        OnAddingColumnToDFilter(New AddingColumnToDFilter(mjsColContextMenu))
    End Sub

#End Region

#Region "Funciones sobreescritas"

    ''' <summary>
    ''' On a right-click that is not on the selector column, the hit area chooses the menu. The
    ''' header area shows the header menu, and a cell shows the lines menu. The group-by box or the
    ''' area before the header shows the admin menu, but only for admin groups when context menus
    ''' are enabled and layout commands are not hidden. The stored column is cleared afterwards.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp(e)

        If e.Button = MouseButtons.Right Then
            mjsColContextMenu = MyBase.ColumnFromPoint(e.X, e.Y)
            If mjsColContextMenu Is Nothing OrElse mjsColContextMenu.ActAsSelector = False Then
                Select Case HitTest()
                    Case GridArea.AfterHeader
                        ConfigureHeaderContextMenuMenu(ExpertisApp.SessionDescriptor.ViewContextMenu)
                        HeaderContextMenu.Show()
                    Case GridArea.BeforeHeader, GridArea.GroupByBoxArea
                        If ExpertisApp.Token.Group.IsAdmin AndAlso _
                            ExpertisApp.SessionDescriptor.ViewContextMenu AndAlso _
                            mHiddeLayoutsContextMenu = False Then
                            ConfigureAdminContextMenu()
                            AdminContextMenu.Show()
                        End If
                    Case GridArea.Cell
                        ConfigureLinesContextMenu()
                        LinesContextMenu.Show()
                End Select
                mjsColContextMenu = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides or shows the five layout commands together. The stored flag also blocks the admin menu
    ''' in OnMouseUp.
    ''' </summary>
    Public Sub HiddenLayoutsContextMenu(Optional ByVal hidden As Boolean = True)
        If hidden = True Then
            SaveLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
            SaveLayoutAs.Visible = Janus.Windows.UI.InheritableBoolean.False
            RemoveLayout1.Visible = Janus.Windows.UI.InheritableBoolean.False
            DefaultLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
            SelectLayout.Visible = Janus.Windows.UI.InheritableBoolean.False
        Else
            SaveLayout.Visible = Janus.Windows.UI.InheritableBoolean.True
            SaveLayoutAs.Visible = Janus.Windows.UI.InheritableBoolean.True
            RemoveLayout1.Visible = Janus.Windows.UI.InheritableBoolean.True
            DefaultLayout.Visible = Janus.Windows.UI.InheritableBoolean.True
            SelectLayout.Visible = Janus.Windows.UI.InheritableBoolean.True
        End If
        mHiddeLayoutsContextMenu = hidden
    End Sub

    ''' <summary>
    ''' Returns Nothing for Nothing, or the value itself when it implements IBindingList. Otherwise
    ''' it uses IListSource.GetList, for example a DataTable's DataView, when the grid's current
    ''' DataSource implements IListSource, and returns Nothing when it does not. Interfaces are
    ''' matched by name.
    ''' </summary>
    Private Function GetIBindingList(ByRef value As Object) As IBindingList
        Dim ufdvResult As IBindingList = Nothing

        If Not value Is Nothing Then


            If value.GetType.GetInterface(GetType(IBindingList).Name) Is Nothing Then
                If MyBase.DataSource.GetType.GetInterface(GetType(Global.System.ComponentModel.IListSource).Name) IsNot Nothing Then
                    ufdvResult = CType(CType(value, Global.System.ComponentModel.IListSource).GetList, Global.System.ComponentModel.IBindingList)
                Else
                    Return Nothing
                End If
            Else
                ufdvResult = CType(value, Global.System.ComponentModel.IBindingList)
            End If
        End If

        Return ufdvResult

    End Function

    ''' <summary>
    ''' FormattingColumns is raised only when a root table exists, whereas ColumnsFormatted is
    ''' always raised.
    ''' </summary>
    Protected Overridable Sub OnFormattingColumns(ByVal e As EventArgs)
        If Not RootTable Is Nothing Then
            RaiseEvent FormattingColumns()
        End If
    End Sub

    Protected Overridable Sub OnColumnsFormatted(ByVal e As EventArgs)
        RaiseEvent ColumnsFormatted()
    End Sub 'OnColumnsFormatted

    Protected Overridable Sub OnRecordsLoaded(ByVal e As EventArgs)
        RaiseEvent RecordsLoaded()
    End Sub

    ''' <summary>
    ''' Only a Reset of the whole list reformats the columns; changes to single items do not.
    ''' </summary>
    Private Sub SetColumnsFormats(ByVal sender As Object, ByVal e As ListChangedEventArgs)
        If e.ListChangedType = ComponentModel.ListChangedType.Reset Then
            SetColumnsFormats(CType(sender, IBindingList))
        End If
    End Sub

    ''' <summary>
    ''' FormattingColumns comes first so that handlers can set a FormatString, because the defaults
    ''' only fill empty ones. Column types come from the DataTable when there is one. Otherwise they
    ''' come from the first item's properties, which need ICustomTypeDescriptor, so an empty list
    ''' leaves the columns unformatted. Keys with no matching column or property are skipped.
    ''' </summary>
    Private Sub SetColumnsFormats(ByVal iBL As IBindingList)
        'Envio de evento que permite modificación de FormatString de las columnas
        OnFormattingColumns(System.EventArgs.Empty)

        SetAdvSearchButton()

        Dim data As DataTable = GetDataTable(DataSource)

        If data Is Nothing Then
            If iBL.Count > 0 Then
                Dim tipado As ICustomTypeDescriptor = CType(iBL.Item(0), ICustomTypeDescriptor)
                Dim props As PropertyDescriptorCollection = tipado.GetProperties
                For Each iCL As GridEXColumn In Columns
                    Dim prop As PropertyDescriptor = props.Item(iCL.Key)
                    If Not prop Is Nothing Then
                        SetColumnFormat(iCL, prop.PropertyType)
                    End If
                Next
            End If
        Else
            For Each iCL As GridEXColumn In Columns
                Dim dc As DataColumn = data.Columns(iCL.Key)
                If dc IsNot Nothing Then
                    SetColumnFormat(iCL, dc.DataType)
                End If
            Next
        End If

        'Envio de evento de columnas formateadas
        OnColumnsFormatted(System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Decimal, Single and Double columns get the numeric format when their format is empty, a
    ''' total format equal to the column format, and right alignment; integer types are untouched.
    ''' Date columns with an empty format or one of the two fixed day-first patterns get
    ''' Settings.ShortDate, while other custom patterns are kept. Any error is swallowed.
    ''' </summary>
    Private Sub SetColumnFormat(ByVal gridCol As GridEXColumn, ByVal dataType As System.Type)
        Try
            If dataType Is GetType(Decimal) Or dataType Is GetType(Single) Or dataType Is GetType(Double) Then
                'Numéricos
                If Len(gridCol.FormatString) = 0 Then gridCol.FormatString = Settings.NumericFormat
                If Len(gridCol.TotalFormatString) = 0 Then gridCol.TotalFormatString = gridCol.FormatString
                gridCol.EditTarget = EditTarget.Value
                gridCol.TextAlignment = TextAlignment.Far
            ElseIf dataType Is GetType(DateTime) Then
                If Len(gridCol.FormatString) <> 0 Then
                    If gridCol.FormatString = "dd/MM/yy" OrElse gridCol.FormatString = "dd/MM/yyyy" Then
                        gridCol.FormatString = Settings.ShortDate
                    End If
                Else
                    gridCol.FormatString = Settings.ShortDate
                End If
                gridCol.EditTarget = EditTarget.Value
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' With nothing selected, the current row is added to the selection so that Delete acts on it.
    ''' </summary>
    Private Sub DeleteRows_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DeleteRows.Click
        If SelectedItems.Count = 0 Then
            SelectedItems.Add(Me.Row)
        End If
        Delete()
    End Sub

    ''' <summary>
    ''' Asks for confirmation. The base call, and with it the base event, runs only when the
    ''' deletion is not cancelled, including when it was already cancelled on entry.
    ''' </summary>
    Protected Overrides Sub OnDeletingRecords(ByVal e As System.ComponentModel.CancelEventArgs)
        If ExpertisApp.GenerateMessage("¿Realmente desea eliminar el(los) registro(s)?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        End If
        If e.Cancel = False Then
            MyBase.OnDeletingRecords(e)
        End If
    End Sub

    ''' <summary>
    ''' Editing a check-field column copies the cell value to the data row, marks the row when it is
    ''' not marked yet, and upserts the row into CheckTable. mIsChecking keeps the IsChecked change
    ''' from being handled as a click in OnCellValueChanged. The Tag cast expects a GridColumnTag.
    ''' </summary>
    Protected Overrides Sub OnCellUpdated(ByVal e As ColumnActionEventArgs)
        Try
            MyBase.OnCellUpdated(e)
            If e.Column.Tag IsNot Nothing AndAlso CType(e.Column.Tag, GridColumnTag).IsCheckField Then

                mIsChecking = True
                Dim rowData As DataRow = GetDataRow(GetRow)
                rowData.Item(e.Column.Key) = GetRow.Cells(e.Column.Key).Value
                If GetRow.IsChecked = False Then
                    rowData.Item("Expertis.CheckValue") = 1
                    GetRow.IsChecked = True
                End If
                Me.CheckTable.LoadDataRow(rowData.ItemArray, True)

                mIsChecking = False
            End If

        Catch ex As Exception
            Throw
        Finally
            mIsChecking = False
        End Try
    End Sub

    ''' <summary>
    ''' Handles user clicks on the selector only; changes made while mIsChecking is set are ignored.
    ''' IsChecked already holds the new state here, so the event arguments get the opposite, earlier
    ''' state. Cancelling flips IsChecked back.
    ''' </summary>
    Protected Overrides Sub OnCellValueChanged(ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        MyBase.OnCellValueChanged(e)
        If e.Column.ActAsSelector And e.Column.Key = "Expertis.Check" And mIsChecking = False Then
            Dim oEvento As CheckingEventArgs
            If GetRow.IsChecked Then
                oEvento = New CheckingEventArgs(CheckStates.UnChecked, GetRow)
            Else
                oEvento = New CheckingEventArgs(CheckStates.Checked, GetRow)
            End If
            OnCheckingRecord(oEvento)    ' PERMITE SELECCIONAR

            If oEvento.Cancel Then
                GetRow.IsChecked = Not GetRow.IsChecked
            Else

                Dim grdRowChecked As GridEXRow = GetRow()
                Dim rowData As DataRow = GetDataRow(grdRowChecked)
                UpdateCheck(grdRowChecked.Position)

                If grdRowChecked.IsChecked Then
                    OnRecordChecked(New CheckedEventArgs(CheckStates.Checked, grdRowChecked, rowData))
                Else
                    OnRecordChecked(New CheckedEventArgs(CheckStates.UnChecked, grdRowChecked, rowData))
                End If
                OnCheckedRecordsCountChanged(New CheckedRecordsCountEventArgs(CheckedRecordsCount))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores each data row's mark from the bound value, treating DBNull as unmarked. Total,
    ''' new-record and group-footer rows have no data value and are skipped.
    ''' </summary>
    Protected Overrides Sub OnLoadingRow(ByVal e As Janus.Windows.GridEX.RowLoadEventArgs)
        MyBase.OnLoadingRow(e)
        If e.Row.RowType <> RowType.TotalRow And _
            e.Row.RowType <> RowType.NewRecord And _
            e.Row.RowType <> RowType.GroupFooter AndAlso _
            Columns.Contains("Expertis.CheckValue") Then
            If e.Row.Cells("Expertis.CheckValue").Value Is DBNull.Value Then
                e.Row.IsChecked = False
            Else
                e.Row.IsChecked = CBool(e.Row.Cells("Expertis.CheckValue").Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reapplies DisableColumns at run time each time a layout is loaded.
    ''' </summary>
    Protected Overrides Sub OnLayoutLoad(ByVal e As System.EventArgs)
        MyBase.OnLayoutLoad(e)
        If Not Columns Is Nothing AndAlso Not DesignMode Then
            DisableColumns()
        End If
    End Sub

    ''' <summary>
    ''' F4 leaves edit mode on an editable column and opens the advanced search for the column at
    ''' the current position. Down and F11 on the new-record row commit it first, and F11 then moves
    ''' to the first editable column. For F4, Down and F11 the base handler is not called and False
    ''' is returned.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.F4
                Dim keyCol As GridEXColumn = Columns.GetColumnInPosition(Col)
                If Not keyCol Is Nothing Then
                    If keyCol.EditType <> EditType.NoEdit Then
                        EditMode = Janus.Windows.GridEX.EditMode.EditOff
                    End If
                    OpenAdvancedSearch(keyCol.Key)
                End If
            Case Keys.Down
                If Row = -1 Then
                    Me.UpdateData()
                End If
            Case Keys.Decimal
                ' Makes the keypad decimal key type the current culture's separator, such as a
                ' comma, and reports the key as handled.
                If Not EditTextBox Is Nothing Then
                    EditTextBox.SelectedText = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                    Return True
                End If
            Case Keys.Return
                ' With NextCell behaviour Enter acts as Tab. If this moves off the new-record row
                ' onto a saved row, the grid returns to a new record so that entry can continue.
                If EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell Then
                    keyData = Keys.Tab
                    Dim wasNewRow As Boolean = False
                    If Row = -1 Then
                        wasNewRow = True
                    End If
                    Dim result As Boolean = MyBase.ProcessDialogKey(keyData)
                    If wasNewRow And Not Row = -1 Then
                        MoveToNewRecord()
                    End If
                    Return result
                End If
                Return MyBase.ProcessDialogKey(keyData)
            Case Keys.F11
                If Row = -1 Then
                    Me.UpdateData()
                    GotoFirstEditableCol()
                End If
            Case Else
                Return MyBase.ProcessDialogKey(keyData)
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Runs only at run time. It translates the commands, loads the global layout, the managed
    ''' layouts and the layout XML in that order, and applies the current layout when it differs
    ''' from the initial one. Captions are translated last, so captions set by the applied layout
    ''' are translated too.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        If Not DesignMode Then
            Dim cmds As UICommandCollection = UiCommandManager1.Commands
            ExpertisApp.TraslateCommandBar(cmds)
            GetGlobalLayout()
            GetManagerLayouts()
            GetLayoutXml()
            If Not mLayout Is Nothing AndAlso mLayout.CurrentLayout <> mLayout.InitialLayout Then
                SetCurrentLayout(mLayout.CurrentLayout)
            End If
            Traslate()
        End If
    End Sub

#End Region

End Class
