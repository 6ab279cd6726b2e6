' Extends the grid with two features: lookup columns that open an advanced search, and record
' checking with a separate table of checked rows. A lookup starts from OpenAdvancedSearch or from
' a cell edit in OnUpdatingCell. Either one sets mAdvOpenSearchColumn and mAdvSearch, and the
' search object's events come back through the Handles methods. Those handlers write the first
' selected row into the grid and raise grid events tagged with the column key. Checking goes
' through CheckRecord, UnCheckRecord and the all-record variants: each raises a cancellable event,
' flips the row flag, mirrors the row into CheckTable, then raises checked and count-changed
' events. SaveServerChecks sends the checked rows to the server through DataEngine under a new
' process Guid and replaces the previous batch.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE
Imports System.Drawing.Design
Imports Cyrinex.Expertis.Engine.[Global]
Imports Janus.Windows.GridEX

Partial Public Class GridBase
    Inherits Janus.Windows.GridEX.GridEX
    Implements ICICheck, ITranslated

#Region " Declaración de Atributos "

    ''' <summary>
    ''' Returns early when the grid is read-only, or when the column exists but is not editable or
    ''' shows no button. Otherwise it opens every registered search column whose key matches,
    ''' reusing one cached AdvancedSearch per key. Because mAdvSearch is the field named by the
    ''' Handles clauses, its events reach this class only while the field points at the search,
    ''' which here is during Open.
    ''' </summary>
    Private Sub OpenAdvancedSearch(ByVal key As String)
        If Me.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False Then
            Exit Sub
        Else
            If Me.Columns.Contains(key) Then
                If Me.Columns.Item(key).EditType = Janus.Windows.GridEX.EditType.NoEdit Then Exit Sub
                If Me.Columns.Item(key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton Then Exit Sub
            End If
        End If


        ' The loop does not stop at the first match, so if several entries share the key each is
        ' opened in turn.
        Dim adsc As AdvSearchColumn
        For Each adsc In mAdvSearchColumns
            If adsc.Key = key Then
                ' When the session's security flags the entity with the NotViewInList restriction
                ' bit, Return leaves the whole method, skipping any later matching entries as
                ' well.
                If Not ExpertisApp.SessionDescriptor Is Nothing AndAlso ExpertisApp.SessionDescriptor.Security.ContainsKey(adsc.EntityName) AndAlso (CType(ExpertisApp.SessionDescriptor.Security(adsc.EntityName), Cyrinex.Expertis.Engine.EntitySecurity).Restriction And Cyrinex.Expertis.Engine.EntityRestriction.NotViewInList) <> 0 Then
                    Return
                End If

                If advancedSearchObjects Is Nothing Then advancedSearchObjects = New Generic.Dictionary(Of String, AdvancedSearch)
                mAdvOpenSearchColumn = adsc
                ' TryGetValue writes straight into mAdvSearch, so a cache hit also attaches the
                ' event handlers to the cached object. Entity, view and filter are set only when
                ' the object is first created, and later opens of the same key keep those values.
                If Not advancedSearchObjects.TryGetValue(key, mAdvSearch) Then
                    mAdvSearch = New AdvancedSearch
                    mAdvSearch.EntityName = mAdvOpenSearchColumn.EntityName
                    mAdvSearch.ViewName = mAdvOpenSearchColumn.ViewName
                    mAdvSearch.PredefinedFilter = mAdvOpenSearchColumn.Filter
                    advancedSearchObjects.Add(key, mAdvSearch)
                End If

                ' Both fields must be set before Open, because the handlers read
                ' mAdvOpenSearchColumn.Key while the search raises events. Clearing them
                ' afterwards detaches the handlers, but the object stays in the dictionary.
                mAdvSearch.Open()
                mAdvSearch = Nothing
                mAdvOpenSearchColumn = Nothing
            End If
        Next adsc
    End Sub

    ''' <summary>
    ''' Requires mAdvOpenSearchColumn to be set. Each mapping copies one column of the first
    ''' selected row into a grid column, and mappings whose grid column is not in RootTable are
    ''' skipped. For example, with two selected rows and a mapping from source X to grid column B,
    ''' row 0's X goes into B. Null, empty or X-less data writes DBNull instead, which is how
    ''' OnUpdatingCell clears the related columns.
    ''' </summary>
    Private Sub SetAdvSearchRealatedColumns(ByVal selectedData As DataTable)
        If mAdvOpenSearchColumn.SelectedColumns Is Nothing Then Exit Sub
        Dim selectedColumn As ASSelectedColumn
        For Each selectedColumn In mAdvOpenSearchColumn.SelectedColumns
            If Not RootTable.Columns.Contains(selectedColumn.GridColumn) Then Continue For
            If Not selectedData Is Nothing AndAlso selectedData.Rows.Count > 0 AndAlso selectedData.Columns.Contains(selectedColumn.SelectedColumn) Then
                MyBase.SetValue(selectedColumn.GridColumn, selectedData.Rows(0).Item(selectedColumn.SelectedColumn))
            Else
                MyBase.SetValue(selectedColumn.GridColumn, DBNull.Value)
            End If
        Next selectedColumn
    End Sub

    ''' <summary>
    ''' The edited column gets the SelectedField of the first selected row, and related columns are
    ''' refreshed even on an empty selection, where they become DBNull. The grid-level event is
    ''' raised only when at least one row was chosen.
    ''' </summary>
    Private Sub mAdvSearch_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles mAdvSearch.SelectionChanged
        If e.Selected.Rows.Count > 0 Then
            Me.SetValue(mAdvOpenSearchColumn.Key, e.Selected.Rows(0).Item(mAdvOpenSearchColumn.SelectedField))
        End If

        Me.SetAdvSearchRealatedColumns(e.Selected)

        If e.Selected.Rows.Count > 0 Then
            Dim gridArgs As New GridAdvSearchSelectionChangedEventArgs(e.Selected, mAdvOpenSearchColumn.Key)
            Me.OnAdvSearchSelectionChaged(gridArgs)
        End If
    End Sub

    ''' <summary>
    ''' Hands the search's filter to grid subscribers tagged with the column key, then copies back
    ''' their Filter and ForcePredefinedFilter. This lets a form change the lookup filter for each
    ''' column before the search runs.
    ''' </summary>
    Private Sub mAdvSearch_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles mAdvSearch.SetPredefinedFilter
        Dim gridArgs As New GridAdvSearchFilterEventArgs(e.Filter, mAdvOpenSearchColumn.Key)
        Me.OnAdvSearchSetPredefinedFilter(gridArgs)
        e.Filter = gridArgs.Filter
        e.ForcePredefinedFilter = gridArgs.ForcePredefinedFilter
    End Sub

    Protected Sub OnAdvSearchSetPredefinedFilter(ByVal e As GridAdvSearchFilterEventArgs)
        RaiseEvent AdvSearchSetPredefinedFilter(Me, e)
    End Sub

    Protected Sub OnAdvSearchSelectionChaged(ByVal e As GridAdvSearchSelectionChangedEventArgs)
        RaiseEvent AdvSearchSelectionChanged(Me, e)
    End Sub

    Protected Sub OnAdvSearchNotInList(ByVal e As AdvSearchNotInListEventArgs)
        RaiseEvent AdvSearchNotInList(Me, e)
    End Sub

    ''' <summary>
    ''' The subscriber starts from the search's own Cancel value, and its Cancel and Handled
    ''' decisions are copied back so the search can act on them.
    ''' </summary>
    Private Sub mAdvSearch_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles mAdvSearch.NotInList
        Dim gridArgs As New AdvSearchNotInListEventArgs(mAdvOpenSearchColumn.Key, e.Value)
        gridArgs.Cancel = e.Cancel
        Me.OnAdvSearchNotInList(gridArgs)
        e.Cancel = gridArgs.Cancel
        e.Handled = gridArgs.Handled
    End Sub

    ''' <summary>
    ''' After the base processing, an edited cell that belongs to a lookup column gets a fresh,
    ''' uncached AdvancedSearch built from that column's settings. A non-empty value is looked up
    ''' through FindValue with e.Cancel passed along, so its events reach the handlers above.
    ''' mAdvSearch is not cleared here, so the handlers stay attached to this object until the field
    ''' is reassigned.
    ''' </summary>
    Protected Overrides Sub OnUpdatingCell(ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs)
        MyBase.OnUpdatingCell(e)

        Dim asc As AdvSearchColumn = Me.AdvSearchColumns.Item(e.Column.Key)

        If Not asc Is Nothing Then
            mAdvOpenSearchColumn = asc
            mAdvSearch = New AdvancedSearch
            mAdvSearch.EntityName = mAdvOpenSearchColumn.EntityName
            mAdvSearch.ViewName = mAdvOpenSearchColumn.ViewName
            mAdvSearch.PredefinedFilter = mAdvOpenSearchColumn.Filter
            Dim value As Object = e.Value
            ' DBNull is treated as Nothing, so both a null cell and an empty string take the
            ' branch that clears the related columns instead of searching.
            If e.Value Is DBNull.Value Then value = Nothing
            If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.ToString) Then
                mAdvSearch.FindValue(value, mAdvOpenSearchColumn.SelectedField, e.Cancel, True)
            Else
                SetAdvSearchRealatedColumns(Nothing)
            End If
        End If

    End Sub

#End Region

#Region " Propiedades Comunes "
    Public ReadOnly Property IsChecking() As Boolean Implements ICICheck.IsChecking
        Get
            Return mIsChecking
        End Get
    End Property

    ''' <summary>
    ''' Raises a cancellable CheckingAll event, then walks every row of the DataSource, which this
    ''' cast requires to be a DataTable. Rows without a grid row, such as rows hidden from the view,
    ''' and rows already checked are skipped. Each remaining row gets its own cancellable
    ''' CheckingRecord event before it is marked and copied into CheckTable.
    ''' </summary>
    Public Sub CheckAllRecords() Implements ICICheck.CheckAllRecords
        Try
            Dim e As New CheckingAllEventArgs(CheckAction.Check)
            OnCheckingAllRecord(e)

            If e.Cancel Then Exit Sub

            mIsChecking = True

            CheckTable.BeginLoadData()

            Dim row2 As DataRow
            Dim rg As GridEXRow
            ' CType to DataTable throws when the DataSource is a DataView, so this bulk path
            ' depends on a DataTable binding.
            For Each row2 In CType(Me.DataSource, DataTable).Rows
                rg = Me.GetRow(row2)

                If Not rg Is Nothing AndAlso Not rg.IsChecked Then
                    Dim ce As New CheckingEventArgs(CheckStates.UnChecked, rg)
                    ce.Row.BeginEdit()
                    OnCheckingRecord(ce)
                    ce.Row.EndEdit()
                    If Not ce.Cancel Then
                        rg.IsChecked = True
                        row2.Item("Expertis.CheckValue") = True
                        ' If(...) replaces a missing CheckFields collection with an empty one, so
                        ' the loop simply does nothing when no check fields are configured.
                        For Each cf As CheckField In If(Me.CheckFields, New CheckFields)
                            ' A check field with a LinkField takes that column's value from the
                            ' same row. Fields with an empty LinkField keep their current value.
                            If cf.LinkField <> String.Empty Then row2.Item(cf.ColumnName) = row2.Item(cf.LinkField)
                        Next cf

                        ' CheckTable has a primary key, so LoadDataRow updates a row whose key is
                        ' already present instead of adding a duplicate. The True argument accepts
                        ' the change at once.
                        CheckTable.LoadDataRow(row2.ItemArray, True)
                        OnRecordChecked(New CheckedEventArgs(CheckStates.Checked, rg, row2))
                    End If
                End If
            Next row2

            CheckTable.EndLoadData()
            ' The flag is cleared before the completion events so their handlers see IsChecking as
            ' False. Finally clears it again if an exception escapes.
            mIsChecking = False
            OnAllRecordChecked(e)
            OnCheckedRecordsCountChanged(New CheckedRecordsCountEventArgs(CheckedRecordsCount))
        Catch
            Throw
        Finally
            mIsChecking = False
        End Try
    End Sub

    ''' <summary>
    ''' At runtime with a RootTable, the columns of the old set are dropped first. That must happen
    ''' before the assignment because DropCheckFieldsColumns reads the current CheckFields. New
    ''' columns are then created for the new set. At design time the value is only stored.
    ''' </summary>
    Public Property CheckFields() As CheckFields Implements ICICheck.CheckFields
        Get
            Return Me.mCheckFields
        End Get
        Set(ByVal Value As CheckFields)
            If Not Me.DesignMode And Not Me.RootTable Is Nothing Then
                If Not mCheckFields Is Nothing Then DropCheckFieldsColumns()
                mCheckFields = Value
                CreateCheckFieldsColumns()
            End If
            mCheckFields = Value
        End Set
    End Property

    ''' <summary>
    ''' The designer calls the ShouldSerialize/Reset pair by naming convention. CheckFields is
    ''' written only when it holds at least one field, and a reset leaves it as Nothing.
    ''' </summary>
    Private Function ShouldSerializeCheckFields() As Boolean
        Return Not mCheckFields Is Nothing AndAlso mCheckFields.Count > 0
    End Function

    Private Sub ResetCheckFields()
        mCheckFields = Nothing
    End Sub

    <Category("Expertis")> _
    Public Property KeyField() As String Implements ICICheck.KeyField
        Get
            Return Me.mstrKeyField
        End Get
        Set(ByVal Value As String)
            Me.mstrKeyField = Value
        End Set
    End Property

    ''' <summary>
    ''' Len returns 0 for Nothing as well as for an empty string, so an unset key field is not
    ''' serialized.
    ''' </summary>
    Private Function ShouldSerializeKeyField() As Boolean
        Return Not Len(mstrKeyField) = 0
    End Function

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overridable ReadOnly Property CheckedRecords() As DataTable Implements ICICheck.CheckedRecords
        Get
            Return mCheckTable
        End Get
    End Property

    Public ReadOnly Property CheckedRecordsCount() As Integer Implements ICICheck.CheckedRecordsCount
        Get
            ' Reports 0 until the first check creates the check table.
            If mCheckTable Is Nothing Then Return 0
            Return Me.mCheckTable.Rows.Count
        End Get
    End Property

    ''' <summary>
    ''' For a DataView only its visible rows are counted. Any other source type, or no source, gives
    ''' 0.
    ''' </summary>
    Public ReadOnly Property DataRowCount() As Integer Implements ICICheck.DataRowCount
        Get
            Dim intCount As Integer = 0
            If Not Me.DataSource Is Nothing Then
                If TypeOf Me.DataSource Is DataTable Then
                    intCount = CType(Me.DataSource, DataTable).Rows.Count
                ElseIf TypeOf Me.DataSource Is DataView Then
                    intCount = CType(Me.DataSource, DataView).Count
                End If
            End If
            Return intCount
        End Get
    End Property

    '''<summary>
    '''Devuelve o establece si aparece la opción de menú de las GridEXs para mover
    '''registros a un filtro dinámico.
    '''</summary>
    <Browsable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Category("Expertis")> _
    Public Property AddToDFilterCommandVisible() As Boolean Implements ICICheck.AddToDFilterCommandVisible
        Get
            Return CBool(Me.AddColumnToDynamicFilter1.Visible)
        End Get
        Set(ByVal Value As Boolean)
            Me.AddColumnToDynamicFilter1.Visible = CType(Value, Janus.Windows.UI.InheritableBoolean)
        End Set
    End Property

    <Browsable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Category("Expertis")> _
    Public Property AutoResizeColumnsCommandVisible() As Boolean Implements ICICheck.AutoResizeColumnsCommandVisible
        Get
            Return CBool(Me.AutoResizeColumn.Visible)
        End Get
        Set(ByVal Value As Boolean)
            Me.AutoResizeColumn.Visible = CType(Value, Janus.Windows.UI.InheritableBoolean)
        End Set
    End Property

    '''<summary>
    ''' Indica si en esta grid se va a utilizar la posibilidad de check
    '''</summary>
    <DefaultValue(False), Category("Expertis")> _
    Public Property UseCheck() As Boolean Implements ICICheck.UseCheck
        Get
            Return mUseCheck
        End Get
        Set(ByVal Value As Boolean)
            ' The selector column is created only when the flag changes from not-used at runtime.
            ' Setting False just stores the flag; this setter does not remove the column.
            If Not Me.DesignMode AndAlso Not mUseCheck Then
                mUseCheck = Value
                Me.CreateSelectorColumn()
            End If
            mUseCheck = Value
        End Set
    End Property

    ''' <summary>
    ''' Two paths follow the cancellable start event. With ShowAllCheckedItems off, each checked row
    ''' gets its own cancellable event, and accepted rows have numeric check fields set to 0 and
    ''' date fields set to DBNull. Rows whose uncheck was cancelled are reloaded afterwards. With
    ''' ShowAllCheckedItems on, the check table is cleared outright with no per-row events. With no
    ''' check table, only the completion events fire.
    ''' </summary>
    Public Sub UnCheckAllRecords() Implements ICICheck.UnCheckAllRecords
        Try
            Dim e As New CheckingAllEventArgs(CheckAction.UnChek)
            OnCheckingAllRecord(e)

            If e.Cancel Then Exit Sub

            mIsChecking = True
            If Not (mCheckTable Is Nothing) Then
                If Me.ShowAllCheckedItems.Checked = Janus.Windows.UI.InheritableBoolean.False Then
                    mCheckTable.BeginLoadData()

                    Dim rg As GridEXRow
                    Dim row2 As DataRow
                    Dim rowIndex As Integer
                    ' The column name contains a dot, so it must be bracketed in the Select
                    ' expression. Only rows whose CheckValue is True are visited.
                    Dim rows() As DataRow = CType(Me.DataSource, DataTable).Select("[Expertis.CheckValue] = True")
                    Dim keptRows As New Generic.List(Of DataRow)
                    For rowIndex = 0 To rows.Length - 1
                        row2 = rows(rowIndex)
                        rg = Me.GetRow(row2)
                        If Not rg Is Nothing AndAlso rg.IsChecked Then
                            Dim ce As New CheckingEventArgs(CheckStates.Checked, rg)
                            ce.Row.BeginEdit()
                            OnCheckingRecord(ce)
                            ce.Row.EndEdit()
                            If Not ce.Cancel Then
                                rg.IsChecked = False
                                row2.Item("Expertis.CheckValue") = False
                                For Each cf As CheckField In If(Me.CheckFields, New CheckFields)
                                    ' Check fields of any other column type keep their values.
                                    Select Case cf.ColumnType
                                        Case CheckFieldType.Numeric
                                            row2.Item(cf.ColumnName) = 0
                                        Case CheckFieldType.DateTime
                                            row2.Item(cf.ColumnName) = DBNull.Value
                                    End Select
                                Next cf

                                mCheckTable.LoadDataRow(row2.ItemArray, True)
                                OnRecordChecked(New CheckedEventArgs(CheckStates.UnChecked, rg, row2))
                            Else
                                keptRows.Add(row2)
                            End If
                        End If
                    Next rowIndex

                    mCheckTable.EndLoadData()
                    ' This empties the check table, then reloads the rows whose uncheck was
                    ' cancelled. The values loaded above do not survive it.
                    mCheckTable.Rows.Clear()
                    For Each kept As DataRow In keptRows
                        mCheckTable.LoadDataRow(kept.ItemArray, True)
                    Next kept
                Else
                    mCheckTable.Clear()
                End If
            End If
            mIsChecking = False
            OnAllRecordChecked(e)
            OnCheckedRecordsCountChanged(New CheckedRecordsCountEventArgs(CheckedRecordsCount))
        Catch
            Throw
        Finally
            mIsChecking = False
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the check table and sets the flag that GetDataRow uses to hand out
    ''' copies. Any exception raised here is caught and ignored.
    ''' </summary>
    Public Sub ShowAllCheckedRecords() Implements ICICheck.ShowAllCheckedRecords
        Try
            If Not mCheckTable Is Nothing Then
                DataSource = mCheckTable
                mShowAllCheckedRecords = True
            Else
                ExpertisApp.GenerateMessage("No hay registro marcados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch
        End Try
    End Sub

    '''<summary>
    ''' Marcamos un registro
    '''</summary>
    Public Sub CheckRecord(ByVal rowPosition As Integer) Implements ICICheck.CheckRecord
        ' An already checked row is left alone. The count-changed event is raised even when a
        ' subscriber cancels. row2 is taken after the row flag is set and before
        ' UpdateCheck(rowPosition) runs.
        If GetRow(rowPosition).IsChecked Then Exit Sub
        Dim e As New CheckingEventArgs(CheckStates.UnChecked, GetRow(rowPosition))
        e.Row.BeginEdit()
        OnCheckingRecord(e)
        e.Row.EndEdit()
        If Not e.Cancel Then
            Dim rowp As GridEXRow = GetRow(rowPosition)
            rowp.IsChecked = True
            Dim row2 As DataRow = Me.GetDataRow(rowp)

            UpdateCheck(rowPosition)

            OnRecordChecked(New CheckedEventArgs(CheckStates.Checked, GetRow(rowPosition), row2))
        End If
        OnCheckedRecordsCountChanged(New CheckedRecordsCountEventArgs(CheckedRecordsCount))
    End Sub

    ''' <summary>
    ''' Checks every selected item by its position, so each item goes through the single-row
    ''' cancellable path.
    ''' </summary>
    Public Sub CheckRecord() Implements ICICheck.CheckRecord
        For Each g As GridEXSelectedItem In SelectedItems
            CheckRecord(g.Position)
        Next g
    End Sub

    Public Sub CheckRecord(ByVal row As GridEXRow) Implements ICICheck.CheckRecord
        CheckRecord(row.Position)
    End Sub

    '''<summary>
    ''' Devuelve el DataRow de una GridEXRow
    '''</summary>
    Private Function GetDataRow(ByVal row As GridEXRow) As DataRow
        ' Unwraps a DataRowView into its DataRow. While checked records are shown, it returns a
        ' new detached row of CheckedRecords filled column by column by name. The source row must
        ' therefore hold every column of the check table.
        Dim row2 As DataRow = Nothing
        If TypeOf row.DataRow Is DataRowView Then
            row2 = CType(row.DataRow, DataRowView).Row
        ElseIf TypeOf row.DataRow Is DataRow Then
            row2 = CType(row.DataRow, DataRow)
        End If

        If mShowAllCheckedRecords Then
            Dim newRow As DataRow = CheckedRecords.NewRow
            For Each dc As DataColumn In CheckedRecords.Columns
                newRow(dc.ColumnName) = row2(dc.ColumnName)
            Next
            row2 = newRow
        End If

        Return row2
    End Function

    ''' <summary>
    ''' Returns the underlying table of a view, or the table itself. For any other type the function
    ''' ends without Return and gives Nothing.
    ''' </summary>
    Private Function GetDataTable(ByVal obj As Object) As DataTable

        If TypeOf obj Is DataView Then
            Return CType(obj, DataView).Table
        ElseIf TypeOf obj Is DataTable Then
            Return CType(obj, DataTable)
        End If

    End Function

    '''<summary>
    ''' Devuelve la tabla de Check.
    '''</summary>
    Private ReadOnly Property CheckTable() As DataTable
        Get
            ' Created on first use as a row-less clone of the DataSource schema, which must be a
            ' DataTable. The primary key is what lets LoadDataRow find and replace existing rows.
            If mCheckTable Is Nothing Then
                mCheckTable = DirectCast(Me.DataSource, DataTable).Clone
                mCheckTable.PrimaryKey = GetPrimaryKey(mCheckTable)
            End If
            Return mCheckTable
        End Get
    End Property

    ''' <summary>
    ''' Acts only after a previous SaveServerChecks stored a Guid, and reuses the key type recorded
    ''' by that save.
    ''' </summary>
    Public Sub DeleteServerChecks() Implements ICICheck.DeleteServerChecks
        Dim de As New DataEngine
        If Not Me.mLastSaveServerChecks.Equals(Guid.Empty) Then
            de.DeleteServerChecks(Me.mLastSaveServerChecks, Me.mKeyFieldType)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the previous batch, then builds one server row per checked record, all sharing a new
    ''' Guid in IdProcess with the record's key in IdEnlace. For example, three checked rows with an
    ''' Integer key give three rows under one Guid. The server call is skipped for an empty table.
    ''' With no check table, the previous Guid is returned unchanged.
    ''' </summary>
    Public Function SaveServerChecks() As Guid Implements ICICheck.SaveServerChecks
        Dim de As New DataEngine

        If Not Me.mLastSaveServerChecks.Equals(Guid.Empty) Then
            de.DeleteServerChecks(Me.mLastSaveServerChecks, Me.mKeyFieldType)
        End If

        If Not CheckedRecords Is Nothing Then
            ' KeyField must name a column of CheckedRecords. Its .NET type picks the filter type
            ' passed to CreateCheckDataTable and, later, to DeleteServerChecks.
            mKeyFieldType = Filter.SystemTypeToFilterType(CheckedRecords.Columns(KeyField).DataType)
            Dim cdt As DataTable = CreateCheckDataTable(Me.mKeyFieldType)
            Dim dr2 As DataRow
            Me.mLastSaveServerChecks = Guid.NewGuid
            For Each dr As DataRow In CheckedRecords.Rows
                dr2 = cdt.NewRow
                If Not Me.CheckFields Is Nothing Then
                    For Each cf As CheckField In Me.CheckFields
                        dr2(cf.ColumnName) = dr.Item(cf.ColumnName)
                    Next cf
                End If
                dr2("IdProcess") = Me.mLastSaveServerChecks
                dr2("IdEnlace") = dr.Item(Me.KeyField)
                cdt.Rows.Add(dr2)
            Next dr

            If cdt.Rows.Count > 0 Then de.SaveServerChecks(cdt)
        End If

        Return Me.mLastSaveServerChecks
    End Function

    Public Sub UnCheckRecord() Implements ICICheck.UnCheckRecord
        For Each g As GridEXSelectedItem In SelectedItems
            UnCheckRecord(g.Position)
        Next g
    End Sub

    '''<summary>
    ''' Desmarcamos un registro
    '''</summary>
    Public Sub UnCheckRecord(ByVal rowPosition As Integer) Implements ICICheck.UnCheckRecord
        ' Mirrors CheckRecord: a row that is not checked is left alone, and the count event fires
        ' even when a subscriber cancels.
        If Not GetRow(rowPosition).IsChecked Then Exit Sub

        Dim e As New CheckingEventArgs(CheckStates.Checked, GetRow(rowPosition))
        e.Row.BeginEdit()
        OnCheckingRecord(e)
        e.Row.EndEdit()
        If Not e.Cancel Then
            Dim rowp As GridEXRow = GetRow(rowPosition)
            rowp.IsChecked = False
            Dim row2 As DataRow = Me.GetDataRow(rowp)

            UpdateCheck(rowPosition)

            OnRecordChecked(New CheckedEventArgs(CheckStates.UnChecked, GetRow(rowPosition), row2))
        End If
        OnCheckedRecordsCountChanged(New CheckedRecordsCountEventArgs(CheckedRecordsCount))
    End Sub

    Public Sub UnCheckRecord(ByVal row As GridEXRow) Implements ICICheck.UnCheckRecord
        UnCheckRecord(row.Position)
    End Sub

    '''<summary>
    ''' Evento sobre marcar un registro
    '''</summary>
    Public Sub OnCheckingRecord(ByVal e As CheckingEventArgs) Implements ICICheck.OnCheckingRecord
        RaiseEvent CheckingRecord(Me, e)
    End Sub

    '''<summary>
    ''' Evento producido al marcar un registro
    '''</summary>
    Public Sub OnRecordChecked(ByVal e As CheckedEventArgs) Implements ICICheck.OnRecordChecked
        RaiseEvent RecordChecked(Me, e)
    End Sub

    '''<summary>
    ''' Evento que se produce cuando una columna se va a añadir a un Filtro Dinámico
    '''</summary>
    Public Sub OnAddingColumnToDFilter(ByVal e As AddingColumnToDFilter) Implements ICICheck.OnAddingColumnToDFilter
        RaiseEvent AddingColumnToDFilter(Me, e)
    End Sub

    Public Sub OnCheckedRecordsCountChanged(ByVal e As CheckedRecordsCountEventArgs) Implements ICICheck.OnCheckedRecordsCountChanged
        RaiseEvent CheckedRecordsCountChanged(Me, e)
    End Sub

    '''<summary>
    ''' Evento de check.
    '''</summary>
    Protected Overridable Sub OnCheckingAllRecord(ByVal e As CheckingAllEventArgs)
        ' Its args are cancellable, and CheckAllRecords and UnCheckAllRecords later pass the same
        ' object to OnAllRecordChecked.
        RaiseEvent CheckingAllRecord(Me, e)
    End Sub

    '''<summary>
    ''' Evento de check.
    '''</summary>
    Protected Overridable Sub OnAllRecordChecked(ByVal e As AllCheckedEventArgs)
        RaiseEvent AllRecordChecked(Me, e)
    End Sub

    '''<summary>
    ''' Evento de DataRowCount cambiado
    '''</summary>
    Public Sub OnDataRowCountChanged(ByVal e As DataRowCountEventArgs) Implements ICICheck.OnDataRowCountChanged
        RaiseEvent DataRowCountChanged(Me, e)
    End Sub

    '''<summary>
    ''' Elimina las columnas del check.
    '''</summary>
    Private Sub DropCheckFieldsColumns()
        ' Removes only the grid columns named by the current check fields that actually exist, so
        ' it must run while the old collection is still assigned.
        For Each cf As CheckField In Me.CheckFields
            If Me.Columns.Contains(cf.ColumnName) Then Me.Columns.Remove(Me.Columns(cf.ColumnName))
        Next cf

    End Sub

#End Region

End Class
