' Keeps the advanced search control's saved dynamic filters and the menus that go with them.
' GetSavedDynamicFilters reads every filter from one XML file in mFolderName, and callers change
' that set and write all of it back through SaveDynamicFilterToFile. ShowFilterCriteria rebuilds
' the criteria panel from a filter and makes it mCurrentDynamicFilter, the state shared by saving,
' removing and result-column editing, while NewDynamicFilter clears it. Each saved filter gets a
' pair of menu commands keyed by its name: one shows and applies the filter, the other deletes it.
' Nested typed collections hold filters, filter items and their ordering.
Option Compare Text

Imports System.IO
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Drawing

Partial Public Class AdvancedSearchCtr
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Detaches the event handlers hooked to one OR item's controls. Each control is checked for
    ''' Nothing first, so an item built with only some of its controls can still be passed in.
    ''' </summary>
    Private Sub RemoveHandlers(ByVal oDfoi As AdvancedSearchCtr.DynamicFilterORItem)
        If Not oDfoi.CtrOperator Is Nothing Then RemoveHandler oDfoi.CtrOperator.ValueChanged, AddressOf OperatorSelected
        If Not oDfoi.FirstControl Is Nothing Then
            RemoveHandler oDfoi.FirstControl.Validated, AddressOf FilterValueChanged
            RemoveHandler oDfoi.FirstControl.KeyUp, AddressOf KeyUpAction
            ' Only this TextBox type has the ButtonClick event tied to CreateNewAdvSearch, so the
            ' cast is done only after the type test.
            If TypeOf oDfoi.FirstControl Is TextBox Then
                RemoveHandler DirectCast(oDfoi.FirstControl, TextBox).ButtonClick, AddressOf CreateNewAdvSearch
                RemoveHandler DirectCast(oDfoi.FirstControl, TextBox).Validated, AddressOf AdvControlValidated
            End If
        End If
        If Not oDfoi.SecondControl Is Nothing Then
            RemoveHandler oDfoi.SecondControl.Validated, AddressOf FilterValueChanged
            If TypeOf oDfoi.SecondControl Is TextBox Then
                RemoveHandler DirectCast(oDfoi.SecondControl, TextBox).ButtonClick, AddressOf CreateNewAdvSearch
            End If
        End If
    End Sub

    ''' <summary>
    ''' Context command for a result column header. GridAdvSearch_MouseUp stored the column in the
    ''' command's Tag. The column is removed from the grid and from the current filter's result
    ''' items, and in main search mode its ResultOrder is reset to 0 as well.
    ''' </summary>
    Private Sub eleRemoveResultField_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleRemoveResultField.Click
        Dim key As String

        Dim column As Janus.Windows.GridEX.GridEXColumn = CType(sender.tag, Janus.Windows.GridEX.GridEXColumn)
        ' The key is read before the column is removed, because it is needed afterwards for both
        ' lookups.
        key = column.Key

        GridAdvSearch.Columns.Remove(column)
        If BehaviourMode = AdvSearchBehaviourMode.MainSearchMode Then mAdvSearchInfo(key).ResultOrder = 0
        mCurrentDynamicFilter.DynamicResultItems.Remove(mCurrentDynamicFilter.DynamicResultItems(key))
    End Sub

    ''' <summary>
    ''' Runs only when the grid is parented and the click lands on a column header. It retitles the
    ''' remove command with that column's caption and parks the column in the command's Tag for
    ''' eleRemoveResultField_Click.
    ''' </summary>
    Private Sub GridAdvSearch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAdvSearch.MouseUp
        If Not GridAdvSearch.Parent Is Nothing Then
            If GridAdvSearch.HitTest() = Janus.Windows.GridEX.GridArea.ColumnHeader Then
                Dim oColumn As Janus.Windows.GridEX.GridEXColumn = GridAdvSearch.ColumnFromPoint(e.X, e.Y)
                eleRemoveResultField.Text = ExpertisApp.Traslate("Eliminar | del conjunto de resultados.", oColumn.Caption)
                eleRemoveResultField.Tag = oColumn
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new filter, or any Save As, needs a unique name before it is stored. An already named
    ''' filter is refreshed in place. In both cases the whole filter set is rewritten to the XML
    ''' file, and the grid layout is saved under the filter's name.
    ''' </summary>
    Private Sub SaveDynamicFilter(Optional ByVal SaveAs As Boolean = False)
        If Not mCurrentDynamicFilter Is Nothing Then
            Dim oDynamicFilterXml As DynamicFilterXml = GetSavedDynamicFilters()
            If oDynamicFilterXml Is Nothing Then oDynamicFilterXml = New DynamicFilterXml

            If mCurrentDynamicFilter.IsNew OrElse SaveAs Then
                Dim oLayoutName As New LayoutName
                Dim nueva As Boolean
                Dim strNC As String
                ' Repeats the naming dialog until the user enters a name no saved filter uses, or
                ' cancels; cancelling leaves the method with nothing saved.
                Do
                    Dim frmCancelado As Boolean = False
                    ' The loop reads strNC and frmCancelado after this call, so it depends on
                    ' OpenForm filling them in.
                    oLayoutName.OpenForm(strNC, frmCancelado, LayoutName.SourceLayout.slGridDynamicFilter)
                    If Not frmCancelado Then
                        nueva = True
                        For Each oFDitem As DynamicFilter In oDynamicFilterXml.DynamicFilters
                            ' With Option Compare Text this "=" ignores case, so "Ventas" and
                            ' "VENTAS" count as the same name here, unlike the binary StrComp
                            ' lookups in DynamicFilters.
                            If oFDitem.Name = strNC Then
                                nueva = False
                                ExpertisApp.GenerateMessage("Ya existe un filtro guardado con el nombre {0}", MessageBoxButtons.OK, MessageBoxIcon.Information, strNC)
                            End If
                        Next
                        If nueva Then Exit Do
                    Else
                        Exit Sub
                    End If
                Loop
                Dim oDynamicFilter As DynamicFilter
                ' Save As stores a clone, so the filter on screen is not renamed. A first save
                ' keeps the current object, after its OR items have stored their values.
                If SaveAs Then
                    oDynamicFilter = mCurrentDynamicFilter.Clone
                Else
                    SaveDynamicFilterValues(mCurrentDynamicFilter)
                    oDynamicFilter = mCurrentDynamicFilter
                End If
                oDynamicFilter.Name = strNC
                oDynamicFilterXml.DynamicFilters.Add(oDynamicFilter)
                AddDynamicFilterCommands(oDynamicFilter)
                ' Rebuilds the criteria panel from the stored filter, which also makes it
                ' mCurrentDynamicFilter. After Save As, the clone is the filter being edited.
                ShowFilterCriteria(oDynamicFilter)
                eleSaveCurrentDynamicFilter.Text = strNC
            Else
                SaveDynamicFilterValues(mCurrentDynamicFilter)
                ' Replacing by name means removing the old entry and adding the current one, so a
                ' re-saved filter moves to the end of the saved list.
                Dim oDf As DynamicFilter = oDynamicFilterXml.DynamicFilters(mCurrentDynamicFilter.Name)
                If Not oDf Is Nothing Then oDynamicFilterXml.DynamicFilters.Remove(oDf)
                oDynamicFilterXml.DynamicFilters.Add(mCurrentDynamicFilter)
            End If
            SaveDynamicFilterToFile(oDynamicFilterXml)
            SaveFilterLayout()
        End If
    End Sub
    ''' <summary>
    ''' Main search mode only. When the grid has no root table yet, ApplyFilter(True) runs first
    ''' with AdvSearchAutoRefresh turned off for that call. The previous flag value is restored
    ''' afterwards, then the layout is saved under the current filter's name.
    ''' </summary>
    Private Sub SaveFilterLayout()
        If BehaviourMode = AdvSearchBehaviourMode.MainSearchMode Then
            If GridAdvSearch.RootTable Is Nothing Then
                Dim AdvSearchAutoRefresh As Boolean = AdvSearchInfo.AdvSearchAutoRefresh
                AdvSearchInfo.AdvSearchAutoRefresh = False

                ApplyFilter(True)

                AdvSearchInfo.AdvSearchAutoRefresh = AdvSearchAutoRefresh
            End If
            GridAdvSearch.SaveCurrentLayout(mCurrentDynamicFilter.Name)
        End If
    End Sub

    ''' <summary>
    ''' AdvSearchMode uses DFFILENAME as the file name; the other modes use EntityName. For example,
    ''' folder "Filters" and entity "Item" give "Filters\Item.xml". With an empty mFolderName, Len
    ''' is 0, the If is skipped and the function returns Nothing.
    ''' </summary>
    Private Function GetFilterFilename() As String
        Dim filterFilename As String
        If BehaviourMode = AdvSearchBehaviourMode.AdvSearchMode Then
            filterFilename = Me.DFFILENAME
        Else
            filterFilename = Me.EntityName
        End If
        If Len(mFolderName) Then
            Return IO.Path.Combine(mFolderName, filterFilename & ".xml")
        End If
    End Function
    ''' <summary>
    ''' Adds two commands that both use the filter name as key and text. The Click handlers read
    ''' e.Command.Key, so the name is all they need to find the filter: one command shows it, the
    ''' other removes it.
    ''' </summary>
    Private Sub AddDynamicFilterCommands(ByVal oDF As DynamicFilter)
        Dim oUICommand As New Janus.Windows.UI.CommandBars.UICommand(oDF.Name, oDF.Name)
        oUICommand.Icon = My.Resources.FiltersSavedIcon
        eleFilterLayout.Commands.Add(oUICommand)
        AddHandler oUICommand.Click, AddressOf ShowFilterCriteria
        Dim oUICommand1 As New Janus.Windows.UI.CommandBars.UICommand(oDF.Name, oDF.Name)
        oUICommand1.Icon = My.Resources.FiltersSavedIcon
        eleRemoveDynamicFilter.Commands.Add(oUICommand1)
        AddHandler oUICommand1.Click, AddressOf RemoveFilter
    End Sub

    ''' <summary>
    ''' Reads "&lt;EntityName&gt;.Position.xml" from mFolderName. Returns Nothing when no folder is
    ''' set.
    ''' </summary>
    Public Function ReadAdvSearchPosition() As AdvancedSearchCtr.AdvancedSearchPosition
        Dim filterFilename As String = Me.EntityName + ".Position"
        If Len(mFolderName) Then
            Dim strFilter As String = IO.Path.Combine(mFolderName, filterFilename & ".xml")
            Return Engine.[Global].DeserializeFromXmlFile(Of Engine.UI.AdvancedSearchCtr.AdvancedSearchPosition)(strFilter)
        End If
    End Function
    ''' <summary>
    ''' Writes to the same "&lt;EntityName&gt;.Position.xml" path that ReadAdvSearchPosition reads,
    ''' and does nothing when no folder is set.
    ''' </summary>
    Public Sub SaveAdvSearchPosition(ByVal advSPosition As Engine.UI.AdvancedSearchCtr.AdvancedSearchPosition)
        Dim filterFilename As String = Me.EntityName + ".Position"
        If Len(mFolderName) = 0 Then Exit Sub
        Dim strFilter As String = IO.Path.Combine(mFolderName, filterFilename & ".xml")
        Engine.[Global].SerializeToXmlFile(strFilter, advSPosition)
    End Sub

    ''' <summary>
    ''' Calls SaveValues on every OR item of every filter item, so the filter object carries current
    ''' values before it is kept or serialized.
    ''' </summary>
    Private Sub SaveDynamicFilterValues(ByRef DF As AdvancedSearchCtr.DynamicFilter)
        For Each DFI As AdvancedSearchCtr.DynamicFilterItem In DF.DynamicFilterItems
            For Each DFOi As AdvancedSearchCtr.DynamicFilterORItem In DFI.DynamicFilterORItems
                DFOi.SaveValues()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Callers that check the result treat Nothing as "no saved filters yet".
    ''' </summary>
    Private Function GetSavedDynamicFilters() As AdvancedSearchCtr.DynamicFilterXml
        Dim strFilter As String = GetFilterFilename()
        Return Engine.[Global].DeserializeFromXmlFile(Of Engine.UI.AdvancedSearchCtr.DynamicFilterXml)(strFilter)
    End Function

    ''' <summary>
    ''' Rebuilds both saved-filter menus from the file. Filters with an empty name get no commands.
    ''' Errors are shown to the user, not thrown. When there is no file, the menus are left as they
    ''' were.
    ''' </summary>
    Public Sub LoadFilterCriteria()
        Try
            Dim oDfxml As AdvancedSearchCtr.DynamicFilterXml = GetSavedDynamicFilters()
            If Not oDfxml Is Nothing Then
                ' Commands at index 7 and above are removed, from the end backwards so RemoveAt
                ' does not shift the ones still to be visited. With 10 commands, indices 9, 8 and
                ' 7 go and the first seven stay.
                For i As Integer = eleFilterLayout.Commands.Count - 1 To 7 Step -1
                    eleFilterLayout.Commands.RemoveAt(i)
                Next
                eleRemoveDynamicFilter.Commands.Clear()

                For Each ODF As DynamicFilter In oDfxml.DynamicFilters
                    If Not String.IsNullOrEmpty(ODF.Name) Then
                        AddDynamicFilterCommands(ODF)
                    End If
                Next

            End If
        Catch Ex As Exception
            ExpertisApp.GenerateMessage("LoadDynamicFilter: Error Cargando los filtros dinámicos." & vbNewLine & Ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current filter's layout into mAdvSearchInfo. Every field's orders are first
    ''' zeroed, so any field not in the filter ends with FilterOrder and ResultOrder 0. Then filter
    ''' and result orders are copied per field name.
    ''' </summary>
    Private Sub UpdateAdvancedSearchInfo()
        For Each oatr As Engine.AdvancedSearchField In mAdvSearchInfo.Values
            oatr.FilterOrder = 0
            oatr.ResultOrder = 0
        Next
        For Each oDFi As AdvancedSearchCtr.DynamicFilterItem In mCurrentDynamicFilter.DynamicFilterItems
            Dim oATR As Engine.AdvancedSearchField = mAdvSearchInfo(oDFi.Field)
            oATR.FilterOrder = oDFi.Order
            If oDFi.DynamicFilterORItems.Count > 0 Then
                ' Only the first OR item's operator is carried over, since each field holds a
                ' single FilterOperator.
                oATR.FilterOperator = CType(oDFi.DynamicFilterORItems(0).Operator, ASearchFilterOperator)
            End If
        Next

        For Each oDFr As AdvancedSearchCtr.DynamicResultItem In mCurrentDynamicFilter.DynamicResultItems
            Dim oATR As Engine.AdvancedSearchField = mAdvSearchInfo(oDFr.Field)
            oATR.ResultOrder = oDFr.Order
        Next
    End Sub

    ''' <summary>
    ''' A filter built from AdvancedSearchInfo is saved back through ApplicationService, after its
    ''' orders and operators are written into mAdvSearchInfo and results are reordered. Any other
    ''' filter goes to the XML file.
    ''' </summary>
    Private Sub eleSaveCurrentDynamicFilter_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleSaveCurrentDynamicFilter.Click
        If mCurrentDynamicFilter Is Nothing Then Exit Sub
        If mCurrentDynamicFilter.IsFromAdvancedSearchInfo Then
            UpdateAdvancedSearchInfo()
            ReOrderResults()
            Dim oBS As New Engine.BE.ApplicationService
            oBS.UpdateAdvancedSearchInfo(mAdvSearchInfo)
            SaveFilterLayout()
        Else
            SaveDynamicFilter()
        End If

    End Sub
    Private Sub eleSaveCurrentDynamicFilterAS_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleSaveCurrentDynamicFilterAS.Click
        SaveDynamicFilter(True)
    End Sub

    ''' <summary>
    ''' Handler for the commands that show a saved filter. The command key is the filter name, and
    ''' the filter is reread from the file instead of taken from memory. It is then displayed and
    ''' applied, and the cursor is reset in Finally even if that fails.
    ''' </summary>
    Private Sub ShowFilterCriteria(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim ODF As DynamicFilter

        Dim oDfxml As AdvancedSearchCtr.DynamicFilterXml = GetSavedDynamicFilters()

        ODF = oDfxml.DynamicFilters(e.Command.Key)
        If Not ODF Is Nothing Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ShowFilterCriteria(ODF)
                ApplyFilter(True)
            Catch ex As Exception
                Throw
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Redraws the criteria panel for the filter already current.
    ''' </summary>
    Public Sub ShowFilterCriteria()
        ShowFilterCriteria(mCurrentDynamicFilter)
    End Sub

    ''' <summary>
    ''' A Nothing filter leaves everything unchanged. The panel stays hidden while it is rebuilt.
    ''' Rows follow the items' Order, and each OR item's control is placed after the previous one on
    ''' the same row.
    ''' </summary>
    Private Sub ShowFilterCriteria(ByVal DF As DynamicFilter)
        Dim intRow As Integer = 0
        Dim oCtr As Control
        If DF Is Nothing Then Exit Sub

        RemoveHandlers()

        Me.pnlFilter.Visible = False
        If BehaviourMode = AdvSearchBehaviourMode.MainSearchMode Then
            Me.fraFilter.BeginInit()
            Me.fraFilter.SuspendLayout()
        End If
        ' NewDynamicFilter clears the panel and sets mCurrentDynamicFilter to Nothing, which is
        ' why DF is assigned only after the rows are built. Listeners therefore see two change
        ' events: an empty name, then DF's name.
        NewDynamicFilter()

        For Each ODFi As AdvancedSearchCtr.DynamicFilterItem In DF.GetSortedFields()
            oCtr = Nothing
            For Each DFO As AdvancedSearchCtr.DynamicFilterORItem In ODFi.DynamicFilterORItems
                oCtr = AddControlToCriteria(DFO, oCtr, intRow)
            Next

            ResizeControlCriteria(ODFi)
            intRow += 1
        Next
        If BehaviourMode = AdvSearchBehaviourMode.MainSearchMode Then
            Me.fraFilter.EndInit()
            Me.fraFilter.ResumeLayout(False)


            If intRow > 0 Then
                ' The height leaves one extra row of space: with 3 rows it is 4 * VERSPACE.
                Me.fraFilter.Size = New System.Drawing.Size(Me.fraFilter.Size.Width, AdvancedSearchCtr.VERSPACE * intRow + AdvancedSearchCtr.VERSPACE)
                mblnShowFilter = True
            Else
                mblnShowFilter = False
            End If
        End If

        mCurrentDynamicFilter = DF
        OnCurrentFilterChanged(New CurrentFilterChangeEventArgs(mCurrentDynamicFilter.Name))

        Me.pnlFilter.Visible = True
        ' An unnamed filter leaves the save button caption as it was.
        If Len(DF.Name) > 0 Then
            eleSaveCurrentDynamicFilter.Text = DF.Name
        End If
    End Sub

    Private Sub eleNewDynamicFilter_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleNewDynamicFilter.Click
        NewDynamicFilter()
    End Sub

    ''' <summary>
    ''' Handler for the remove menu; the command key is the filter name.
    ''' </summary>
    Private Sub RemoveFilter(ByVal Sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        RemoveFilter(e.Command.Key)
    End Sub

    ''' <summary>
    ''' Drops both menu commands and deletes the filter from the file if it is there. If it was the
    ''' current filter, the panel is cleared; in main search mode it is then rebuilt from
    ''' AdvancedSearchInfo, so the criteria do not stay empty.
    ''' </summary>
    Private Sub RemoveFilter(ByVal filterName As String)
        eleFilterLayout.Commands.Remove(eleFilterLayout.Commands(filterName))
        eleRemoveDynamicFilter.Commands.Remove(eleRemoveDynamicFilter.Commands(filterName))
        Dim oDfxml As AdvancedSearchCtr.DynamicFilterXml = GetSavedDynamicFilters()
        If Not oDfxml Is Nothing Then
            Dim oDF As DynamicFilter = oDfxml.DynamicFilters(filterName)
            If Not oDF Is Nothing Then
                oDfxml.DynamicFilters.Remove(oDF)
                SaveDynamicFilterToFile(oDfxml)
            End If
        End If
        If Not mCurrentDynamicFilter Is Nothing Then
            If mCurrentDynamicFilter.Name = filterName Then
                NewDynamicFilter()
                If BehaviourMode = AdvSearchBehaviourMode.MainSearchMode Then
                    ShowFilterCriteria(BuilDynamicFilterFromAdvSearchInfo())
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serializes the whole filter set to the path from GetFilterFilename, replacing what the file
    ''' held.
    ''' </summary>
    Private Sub SaveDynamicFilterToFile(ByVal dynamicFilter As AdvancedSearchCtr.DynamicFilterXml)
        Dim filterFilename As String = GetFilterFilename()
        Engine.[Global].SerializeToXmlFile(filterFilename, dynamicFilter)
    End Sub

    ''' <summary>
    ''' Empties the criteria panel and forgets the current filter. Listeners get an empty filter
    ''' name. The save caption is reset only in AdvSearchMode.
    ''' </summary>
    Private Sub NewDynamicFilter()
        Me.pnlFilter.Controls.Clear()
        mCurrentDynamicFilter = Nothing
        OnCurrentFilterChanged(New CurrentFilterChangeEventArgs(String.Empty))
        If BehaviourMode = AdvSearchBehaviourMode.AdvSearchMode Then eleSaveCurrentDynamicFilter.Text = ExpertisApp.Traslate("Guardar Filtro")
    End Sub

    ''' <summary>
    ''' When the OR item has a description label, the label is cleared. If the text box is not
    ''' empty, a separate AdvancedSearchCtr for the related entity looks up the description of the
    ''' typed value in the related column, and the label shows it.
    ''' </summary>
    Private Sub AdvControlValidated(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        Dim oDfoi As AdvancedSearchCtr.DynamicFilterORItem = GetDynamicFilterOrItemByTextBox(txt)
        If Not oDfoi.DescControl Is Nothing Then
            CType(oDfoi.DescControl, System.Windows.Forms.Label).Text = Nothing
            Dim oASF As Engine.AdvancedSearchField = GetASFFromFilterItem(oDfoi.DynamicFilterItem)
            If Len(txt.Text) <> 0 Then
                Dim oAdvSearch As New AdvancedSearchCtr
                oAdvSearch.EntityName = oASF.EntityRel
                CType(oDfoi.DescControl, System.Windows.Forms.Label).Text = CStr(oAdvSearch.FindDescription(txt.Text, oASF.ColumnNameRel))
            End If
        End If
    End Sub

#Region " Filter Criteria Type Class "
    ''' <summary>
    ''' Root object of the filter XML file. It holds the filter list plus GridName and ParentName.
    ''' </summary>
    Public Class DynamicFilterXml
        Private mDynamicFilters As New DynamicFilters()
        Dim mGridName As String
        Dim mParentName As String
        Public Property GridName() As String
            Get
                Return mGridName
            End Get
            Set(ByVal Value As String)
                mGridName = Value
            End Set
        End Property
        Public Property ParentName() As String
            Get
                Return mParentName
            End Get
            Set(ByVal Value As String)
                mParentName = Value
            End Set
        End Property

        Public Property DynamicFilters() As DynamicFilters
            Get
                Return mDynamicFilters
            End Get
            Set(ByVal Value As DynamicFilters)
                mDynamicFilters = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Typed list of saved filters. The string indexer matches Name with binary, case-sensitive
    ''' StrComp regardless of Option Compare Text, and the getter returns Nothing when no name
    ''' matches.
    ''' </summary>
    Public Class DynamicFilters
        Inherits CollectionBase

        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Property Item(ByVal index As Integer) As DynamicFilter
            Get
                Return CType(List(index), DynamicFilter)
            End Get
            Set(ByVal value As DynamicFilter)
                List(index) = value
            End Set
        End Property

        Default Public Property Item(ByVal Name As String) As DynamicFilter
            Get
                For Each obj As DynamicFilter In Me
                    If StrComp(obj.Name, Name, CompareMethod.Binary) = 0 Then Return obj
                Next
            End Get
            Set(ByVal value As DynamicFilter)
                Dim index As Integer = 0
                For Each obj As DynamicFilter In Me
                    If StrComp(obj.Name, Name, CompareMethod.Binary) = 0 Then Exit For
                    index += 1
                Next
                List(index) = value
            End Set
        End Property

        Public Function Add(ByVal value As DynamicFilter) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As DynamicFilter) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As DynamicFilter)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Passing Nothing is ignored.
        ''' </summary>
        Public Sub Remove(ByVal value As DynamicFilter)
            If Not value Is Nothing Then
                List.Remove(value)
            End If
        End Sub

        Public Function Contains(ByVal value As DynamicFilter) As Boolean
            Return (List.Contains(value))
        End Function
    End Class

    ''' <summary>
    ''' A saved filter: its name, its filter items and its result columns. The two comparers sort
    ''' ascending by subtracting Order values, so an item with Order 1 comes before one with Order
    ''' 2.
    ''' </summary>
    Public Class DynamicFilter

        Private Class FilterAscComparer
            Implements IComparer
            Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
                Return (CType(x, DynamicFilterItem)).Order - (CType(y, DynamicFilterItem)).Order
            End Function
        End Class

        Private Class ResultAscComparer
            Implements IComparer
            Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
                Return (CType(x, DynamicResultItem)).Order - (CType(y, DynamicResultItem)).Order
            End Function
        End Class

        Private mName As String
        Private mDynamicFilterItems As New DynamicFilterItems()
        Private mDynamicResultItems As New DynamicResultItems()

        ''' <summary>
        ''' Sorts a copy, so the collection keeps its stored order. With no items, the array is
        ''' declared with upper bound -1 and is empty.
        ''' </summary>
        Public Function GetSortedFields() As DynamicFilterItem()
            Dim arr(Me.DynamicFilterItems.Count - 1) As DynamicFilterItem

            For i As Integer = 0 To Me.DynamicFilterItems.Count - 1
                arr(i) = Me.DynamicFilterItems(i)
            Next i

            Array.Sort(arr, New FilterAscComparer())

            Return arr
        End Function

        Public Function GetSortedResultFields() As DynamicResultItem()
            Dim arr(Me.DynamicResultItems.Count - 1) As DynamicResultItem

            For i As Integer = 0 To Me.DynamicResultItems.Count - 1
                arr(i) = Me.DynamicResultItems(i)
            Next i

            Array.Sort(arr, New ResultAscComparer())

            Return arr
        End Function


        ''' <summary>
        ''' Joins result field names with commas, for example fields A and B give "A,B". Returns
        ''' Nothing when there are no result items.
        ''' </summary>
        Public Function GetResultFields() As String
            Dim ResultFieldsForSQL As String
            For Each DRI As DynamicResultItem In Me.DynamicResultItems
                If ResultFieldsForSQL Is Nothing Then
                    ResultFieldsForSQL = DRI.Field
                Else
                    ResultFieldsForSQL &= "," & DRI.Field
                End If
            Next
            Return ResultFieldsForSQL
        End Function


        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property

        Public Property DynamicFilterItems() As DynamicFilterItems
            Get
                Return mDynamicFilterItems
            End Get
            Set(ByVal Value As DynamicFilterItems)
                mDynamicFilterItems = Value
            End Set
        End Property

        Public Property DynamicResultItems() As DynamicResultItems
            Get
                Return mDynamicResultItems
            End Get
            Set(ByVal Value As DynamicResultItems)
                mDynamicResultItems = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal DynamicFilterItem As AdvancedSearchCtr.DynamicFilterItem)
            Me.New()
            mDynamicFilterItems.Add(DynamicFilterItem)
        End Sub

        ''' <summary>
        ''' True when Name is Nothing or empty. XmlIgnore keeps it out of the file.
        ''' </summary>
        <XmlIgnore()> _
        Public ReadOnly Property IsNew() As Boolean
            Get
                Return Len(Name) = 0
            End Get
        End Property

        ''' <summary>
        ''' Not serialized, so every filter read back from the XML file has this set to False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsFromAdvancedSearchInfo() As Boolean
            Get
                Return m_IsFromAdvancedSearchInfo
            End Get
            Set(ByVal Value As Boolean)
                m_IsFromAdvancedSearchInfo = Value
            End Set
        End Property
        Private m_IsFromAdvancedSearchInfo As Boolean

        ''' <summary>
        ''' Builds new filter items and OR items, copying operator and values into each new OR item.
        ''' DynamicFilterItems.Add then overwrites the copied Order with Count + 1. For example,
        ''' source items stored with Orders 3, 1, 2 get Orders 1, 2, 3 in the clone.
        ''' </summary>
        Public Function Clone() As DynamicFilter
            Dim nDF As New DynamicFilter
            nDF.Name = Me.Name
            For Each DFI As DynamicFilterItem In Me.DynamicFilterItems
                Dim nDFI As New DynamicFilterItem
                nDFI.Caption = DFI.Caption
                nDFI.Field = DFI.Field
                nDFI.FieldType = DFI.FieldType
                nDFI.Order = DFI.Order

                For Each oDFOi As DynamicFilterORItem In DFI.DynamicFilterORItems
                    Dim nOdFOi As New DynamicFilterORItem
                    nOdFOi.Operator = oDFOi.Operator

                    oDFOi.CopyValues(nOdFOi)

                    nDFI.DynamicFilterORItems.Add(nOdFOi)

                Next

                nDF.DynamicFilterItems.Add(nDFI)

            Next

            For Each DFR As DynamicResultItem In Me.DynamicResultItems
                nDF.DynamicResultItems.Add(New DynamicResultItem(DFR.Field, DFR.Caption, DFR.DataTypeName))
            Next

            Return nDF
        End Function

    End Class

    ''' <summary>
    ''' Typed list of filter items keyed by Field. Lookup by name returns Nothing when absent, and
    ''' setting by name replaces the first match or does nothing.
    ''' </summary>
    Public Class DynamicFilterItems
        Inherits CollectionBase

        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Property Item(ByVal index As Integer) As DynamicFilterItem
            Get
                Return CType(List(index), DynamicFilterItem)
            End Get
            Set(ByVal value As DynamicFilterItem)
                List(index) = value
            End Set
        End Property

        Default Public Property Item(ByVal name As String) As DynamicFilterItem
            Get
                For Each obj As DynamicFilterItem In Me
                    If StrComp(obj.Field, name, CompareMethod.Binary) = 0 Then Return obj
                Next
            End Get
            Set(ByVal value As DynamicFilterItem)
                For i As Integer = 0 To Me.Count - 1
                    If StrComp(CType(List(i), DynamicFilterItem).Field, name, CompareMethod.Binary) = 0 Then
                        List(i) = value
                        Exit Property
                    End If
                Next
            End Set
        End Property

        Public Function Add(ByVal value As DynamicFilterItem) As Integer
            ' Add numbers items 1, 2, 3 in the order they are added; Insert does not renumber.
            value.Order = Me.Count + 1
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As DynamicFilterItem) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As DynamicFilterItem)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As DynamicFilterItem)
            If Not value Is Nothing Then
                List.Remove(value)
            End If
        End Sub

        Public Function Contains(ByVal value As AdvancedSearchCtr.DynamicFilterItem) As Boolean
            Return (List.Contains(value))
        End Function
    End Class

#End Region

End Class
